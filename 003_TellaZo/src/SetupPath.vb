' Configures the application's local web server. On load it translates the labels, embeds a browse
' button inside the directory box and fills the fields from the stored settings. The checkbox
' saves its value as soon as it changes. The confirm button trims and validates the input, creates
' the server files from the bundled templates, then saves the directory, port and address and
' closes the form. Editing the port rebuilds the address shown.
Imports System.Runtime.InteropServices

Public Class SetupPath
    Private Sub SetupPath_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call TranslateForm()
        Call SetupForm()

    End Sub
    Private Sub TranslateForm()

        CheckBox1.Text = My.Resources.AppResources.setuppath_cb1
        GroupBox1.Text = My.Resources.AppResources.setuppath_group1
        Button2.Text = My.Resources.AppResources.btn_cancel


    End Sub
#Region "Basic property for TextBox to have a button into them"


''' <summary>
''' Used only to send the Win32 margin message that keeps typed text clear of the embedded button.
''' </summary>
<DllImport("user32.dll")>
    Private Shared Function SendMessage(hWnd As IntPtr, msg As Integer, wp As IntPtr, lp As IntPtr) As IntPtr
    End Function

    Private Sub SetupForm()

        'look for control that set button into Txtbox
        Me.BtnExplore.Size = New Size(25, txtDir.ClientSize.Height + 2)
        ' Dock Right, set below, takes over this position, so the button stays pinned to the right
        ' edge.
        Me.BtnExplore.Location = New Point(txtDir.ClientSize.Width - Me.BtnExplore.Width - 1, -1)
        Me.BtnExplore.FlatStyle = FlatStyle.Popup
        Me.BtnExplore.Cursor = Cursors.Default
        Me.BtnExplore.FlatAppearance.BorderSize = 0
        Me.BtnExplore.Dock = DockStyle.Right

        Me.txtDir.Controls.Add(Me.BtnExplore)
        ' EM_SETMARGINS (&HD3) with EC_RIGHTMARGIN (2) puts the right margin in the high word, so
        ' a 25-pixel button gives 25 << 16. This stops text running under the button.
        SendMessage(Me.txtDir.Handle, &HD3, New IntPtr(2), New IntPtr(Me.BtnExplore.Width << 16))


        'fill set up box

        CheckBox1.Checked = SettingsManager.Settings.UseWebServer
        ' Setting these boxes raises their TextChanged handler, which fills the address box from
        ' the loaded port.
        txtDir.Text = SettingsManager.Settings.LocalhostDir
        txtPort.Text = SettingsManager.Settings.LocalhostPort


    End Sub
#End Region

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        ' The checkbox saves at once, so Cancel does not undo it. Setting Checked while loading
        ' can also raise this and write the loaded value back.
        Call SettingsManager.Settings.SetSettingValue("use_web_server", CheckBox1.Checked.ToString)
        Call SettingsManager.Settings.SetSettingsInVariables()

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        txtDir.Text = Trim(txtDir.Text)
        ' Line breaks are removed before trimming, so a pasted "8080" plus a newline becomes
        ' "8080".
        txtPort.Text = Trim(txtPort.Text.Replace(Environment.NewLine,""))

        ' Or evaluates all three tests, and any blank field stops the save.
        If String.IsNullOrWhiteSpace(txtDir.Text) Or
           String.IsNullOrWhiteSpace(txtPort.Text) Or
           String.IsNullOrWhiteSpace(txtAddress.Text)
            MsgBox("Si prega di compilari i campi richiesti", MsgBoxStyle.Critical, "StarlyCode Studio")
        Else

            'file templates for webserver
            Try
                Dim webServerDir As String = txtDir.Text
                ' load templates file path of WebServer
                Dim serverTemplatesFolder As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Resx\Server\")
                'create directory if does'not exists and add to string array files
                Call PrivoTix.Widgets.ManageWebServer.CheckAndCreateFiles(webServerDir, serverTemplatesFolder)

                'set the setting file
                Call SetLocalhostData(webServerDir, txtPort.Text, txtAddress.Text)

            Catch ex As Exception
                ' Any failure while creating files leaves the form open, because only the save
                ' step closes it.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "StarlyCode Studio")
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Save the localhost to the setting file
    ''' </summary>
    ''' <param name="directory"></param>
    ''' <param name="port"></param>
    ''' <param name="address"></param>
    Private Sub SetLocalhostData(ByVal directory As String, ByVal port As String, ByVal address As String)

        ' Each key is written first, and then the settings are reloaded into their variables.
        Call SettingsManager.Settings.SetSettingValue("localhost_dir", directory)
        Call SettingsManager.Settings.SetSettingValue("localhost_port", port)
        Call SettingsManager.Settings.SetSettingValue("localhost_address", address)
        Call SettingsManager.Settings.SetSettingsInVariables()

        Me.Close()

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

    Private Sub BtnExplore_Click(sender As Object, e As EventArgs) Handles BtnExplore.Click

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            ' A "StarlyCode" subfolder is added to the chosen folder, so picking C:\www gives
            ' C:\www\StarlyCode.
            txtDir.Text = IO.Path.Combine(FolderBrowserDialog1.SelectedPath, "StarlyCode")
        End If

    End Sub

    Private Sub txtPort_TextChanged(sender As Object, e As EventArgs) Handles txtDir.TextChanged, txtPort.TextChanged

        Call SetAddressText()

    End Sub
    Private Sub SetAddressText()

        txtAddress.Text = "http://localhost" & ":" & txtPort.Text.Replace(Environment.NewLine, "").Replace(" ", "") & "/StarlyCode/"

    End Sub
End Class
