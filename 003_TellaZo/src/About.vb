Public Class About
    ''' <summary>
    ''' Translate before positioning: the auto-sized labels change width with their new text, and
    ''' centering uses those widths.
    ''' </summary>
    Private Sub About_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Traduciamo il form usando Settings manager
        TranslateForm()

        'Settiamo la posizione della grafica
        SetPosition()
    End Sub

    ''' <summary>
    ''' Settiamo la posizione degli elementi in base alla dimensione del form. In questo modo possiamo usare il forms designer
    ''' per disegnare et controllore la grafica senza andare a tentativi 
    ''' </summary>
    Private Sub SetPosition()

        ' The division gives a Double that is rounded when assigned, e.g. (757 - 100) / 2 = 328.5
        ' becomes 328.
        ImgLogo.Left = (Me.Width - ImgLogo.Width) / 2
        LblTitle.Left = (Me.Width - LblTitle.Width) / 2
        LblSubTitle.Left = (Me.Width - LblSubTitle.Width) / 2
        LblVersion.Left = (Me.Width - LblVersion.Width) / 2
        ' Right-aligns against the outer form width, leaving 15 plus 2 pixels of margin.
        LblLicense.Left = Me.Width - (LblLicense.Width + 15) - 2
        LblLink.Left = Me.Width - (LblLink.Width + 15) - 2

    End Sub

    Private Sub TranslateForm()

        'titolo del form
        Me.Text = My.Resources.AppResources.about_title

        'Traduciamo i controlli contenenti testo
        LblLicense.Text = My.Resources.AppResources.about_license

        ' The click handler opens this text as the address, so the resource must hold a full URL.
        LblLink.Text = My.Resources.AppResources.link_garleno

        'Aggiungiamo il numero di versione
        LblVersion.Text = String.Format("Version {0}", System.Reflection.Assembly.GetEntryAssembly()?.GetName().Version.Major.ToString() + "." + System.Reflection.Assembly.GetEntryAssembly()?.GetName().Version.Minor.ToString() + "." + System.Reflection.Assembly.GetEntryAssembly()?.GetName().Version.Build.ToString())

        ' aggiungiamo il numero di versione (sostituendo placeholder)
        LblInfo.Text = My.Resources.AppResources.about_info.Replace("{version}", LblVersion.Text)

        ' aggiungiamo riga di copyright
        LblMsg.Text = My.Resources.AppResources.about_copyright

    End Sub

    Private Sub About_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        SetPosition()
    End Sub

    ''' <summary>
    ''' UseShellExecute is needed on .NET 6 to open a URL in the default browser.
    ''' </summary>
    Private Sub LblLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LblLink.LinkClicked
        ' Apriamo il link usando il browser predefinito
        ShellStart.Start(New ProcessStartInfo() With {
                                                                .FileName = LblLink.Text,
                                                                .UseShellExecute = True
                    })
    End Sub

    Private Sub LblLicense_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LblLicense.LinkClicked
        ShellStart.Start(New ProcessStartInfo() With {
                                                                .FileName = My.Resources.AppResources.link_license,
                                                                .UseShellExecute = True
                        })
    End Sub
End Class
