Imports SettingsManager

''' <summary>
''' Shown by MainStart while the agreement is not accepted. Closing it without accepting leaves
''' no form open, so the program ends.
''' </summary>
Public Class FirstRun

    Private Sub FirstRun_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TranslateForm()

        ' The lists hold only the two languages of the IDE's language menu; any saved language
        ' other than "Italiano" selects English, as the IDE does.
        ComboLanguage.SelectedIndex = If(Settings.UserLanguage = "Italiano", 1, 0)
        ComboCountry.SelectedIndex = ComboLanguage.SelectedIndex
        ComboUseMode.SelectedIndex = 0
    End Sub

    Private Sub TranslateForm()
        LblTitle.Text = My.Resources.AppResources.contract_lbl1
        TxtContract.Text = My.Resources.AppResources.contract_lbl2
        LblInfo.Text = My.Resources.AppResources.contract_lbl3
        RadioAccept.Text = My.Resources.AppResources.contract_radio_accept
        RadioNotAccept.Text = My.Resources.AppResources.contract_radio_not_accept
        LblName.Text = My.Resources.AppResources.firstrun_lbl2
        LblSurname.Text = My.Resources.AppResources.firstrun_lbl3
        LblCompany.Text = My.Resources.AppResources.firstrun_lbl4
        LblUseMode.Text = My.Resources.AppResources.firstrun_lbl5_0
        ComboUseMode.Items.AddRange({My.Resources.AppResources.firstrun_lbl5_1, My.Resources.AppResources.firstrun_lbl5_2})
        LblCountry.Text = My.Resources.AppResources.firstrun_lbl6
        LblLanguage.Text = My.Resources.AppResources.firstrun_lbl7
        BtnContinue.Text = My.Resources.AppResources.btn_continue
    End Sub

    Private Sub RadioAccept_CheckedChanged(sender As Object, e As EventArgs) Handles RadioAccept.CheckedChanged
        ' Without acceptance there is no way on.
        BtnContinue.Enabled = RadioAccept.Checked
    End Sub

    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click
        ' The culture pairs with the language as the IDE's language items save them.
        Dim culture As String = If(ComboLanguage.SelectedIndex = 1, "it-IT", "en-US")
        ' agreement_accepted comes last, so a failed write shows this form again at the next start.
        Dim values As New Dictionary(Of String, String) From {
            {"user_name", TxtName.Text},
            {"user_surname", TxtSurname.Text},
            {"company_name", TxtCompany.Text},
            {"use_mode", If(ComboUseMode.SelectedIndex = 1, "company", "personal")},
            {"user_country", ComboCountry.Text},
            {"user_language", ComboLanguage.Text},
            {"culture", culture},
            {"ui_culture", culture},
            {"agreement_accepted", "True"}
        }

        Try
            For Each v In values
                ' A ";" would end the value early in the settings file, so it is dropped.
                Settings.SetSettingValue(v.Key, Trim(v.Value.Replace(";", "")))
            Next
            Settings.SetSettingsInVariables()

            ' Applied now, so the start page opens in the chosen language.
            My.Application.ChangeCulture(culture)
            My.Application.ChangeUICulture(culture)

            StartPage.Visible = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try
    End Sub
End Class
