Public Class FormFirsSelectLanguage

    Private Sub FormFirsSelectLanguage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboLanguage.DataSource = LanguageSwitch.GetLanguageList()
        cboLanguage.DisplayMember = "languageName"
        cboLanguage.ValueMember = "languageValue"
    End Sub

    ''' <summary>
    ''' The choice goes to LanguageDefine.xml and My.Settings; firstRunProgramer is cleared, so
    ''' this dialog is not shown again.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        LanguageSwitch.WriteDefaultLanguage(cboLanguage.SelectedValue)
        My.Settings.Language = cboLanguage.SelectedIndex
        My.Settings.firstRunProgramer = False
        My.Settings.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
