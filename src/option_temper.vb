''' <summary>
''' Options dialog that saves the application settings and passes them back to the main form.
''' Loading it switches the main form to its stop state and then sets a flag marking the load as
''' finished. OK saves the settings and copies Tos and Thyst into the main form's text boxes.
''' Closing the form saves the settings again.
''' </summary>
Public Class option_temper

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Reads the values from the settings just saved, so the main form shows what was
        ' persisted.
        main.TB_TOS.Text = My.MySettings.Default.Tos
        main.TB_THYST.Text = My.MySettings.Default.Thyst
        Me.Close()

    End Sub
    Sub VersionCheck()

    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub RB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Stays False until Load finishes, so a handler can tell changes made during startup from
    ''' changes the user makes.
    ''' </summary>
    Dim isFormLoadOver As Boolean = False
    Private Sub option_temper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any open capture stops while the dialog is shown, because the main form's stop option is
        ' checked.
        main.Lab1000.Text = "stop"
        main.rabStop.Checked = True
        isFormLoadOver = True

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Dim openFileDialog1 As New OpenFileDialog
        openFileDialog1.InitialDirectory = "C:\TEMPer_ThermoCouple"
        openFileDialog1.Filter = "RichTextBox files (*.txt)|*.txt"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.ShowDialog()

        Dim OutputFile As String = openFileDialog1.FileName()
        If (Not OutputFile = "") Then
        End If

    End Sub

    Private Sub rabTxt_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If (isFormLoadOver) Then
        End If
        My.Settings.Save()
    End Sub

    Private Sub NUD_record_ValueChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs on every close, Cancel included, so setting changes are saved whichever way the form
    ''' closes.
    ''' </summary>
    Private Sub option_temper_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.Save()
    End Sub
End Class
