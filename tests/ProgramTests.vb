' Each test uses the program through its own windows, joined as the program itself joins them.
Public Class ProgramTests

    <Fact>
    Public Sub Start_ShowsSplashFromAssemblyInfoThenMain()
        Fresh()
        Dim splash As String = Nothing
        Dim mainSeen As Boolean = False
        ' Run keeps the thread in its message loop, so this timer's tick inspects the open forms
        ' and closes main so that Run can return. The splash text is taken only once Version no
        ' longer contains "{", so an unformatted template is never captured.
        Using watch As New Timer With {.Interval = 20}
            AddHandler watch.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           Dim s As DLH1000.SplashScreen1 = TryCast(f, DLH1000.SplashScreen1)
                                           If s IsNot Nothing AndAlso Not s.Version.Text.Contains("{") Then splash = s.ApplicationTitle.Text & "|" & s.Version.Text & "|" & s.Copyright.Text
                                           If TypeOf f Is DLH1000.main AndAlso f.Visible Then
                                               mainSeen = True
                                               f.Close()
                                           End If
                                       Next
                                   End Sub
            watch.Start()
            Call New DLH1000.My.MyApplication().Run(New String() {})
        End Using
        Assert.Equal("DLH1000|版本 1.02|Copyright © vendor.example", splash)
        Assert.True(mainSeen)
    End Sub

    <Fact>
    Public Sub FirstRun_AsksForLanguageOnceAndKeepsIt()
        Fresh()
        ' Setting and saving the first-run flag makes the next OpenMain show the language dialog,
        ' which the handler answers with item 1, Chinese as the asserts below show.
        Settings.firstRunProgramer = True
        Settings.Save()
        Dim f As DLH1000.main
        Using d As New Dialogs(Sub(dialog)
                                   Dim choice As DLH1000.FormFirsSelectLanguage = dialog
                                   choice.cboLanguage.SelectedIndex = 1
                                   choice.OK_Button.PerformClick()
                               End Sub)
            f = OpenMain()
            Assert.Single(d.Seen)
        End Using
        Assert.Equal("Chinese", DLH1000.LanguageSwitch.ReadDefaultLanguage())
        Assert.Equal(1, f.cboLanguage.SelectedIndex)
        Assert.Equal({"设置", "热电偶"}, {f.tabSetting.Text, f.DataGridView1.Columns(2).HeaderText})
        f.Close()
        ' Reload drops the in-memory values, so the flag read next is the one main saved, which
        ' shows the first run cleared it for good.
        Settings.Reload()
        Assert.False(Settings.firstRunProgramer)
        Using d As New Dialogs()
            f = OpenMain()
            ' A condition that never holds makes Until wait out its whole limit, which gives a
            ' late dialog time to appear before Seen is checked.
            Until(Function() False, 0.3)
            Assert.Empty(d.Seen)
        End Using
        f.Close()
    End Sub

    <Fact>
    Public Sub Texts_ComeFromTheLanguageFileAndEnglishWhereItIsMissing()
        Fresh()
        DLH1000.LanguageSwitch.WriteDefaultLanguage("French")
        Dim f As DLH1000.main = OpenMain()
        ' French is set as the default, yet English texts are expected. These pass only when keys
        ' the language file lacks fall back to English. The 20.25 matches the environment value
        ' the logging test sees after a plain Fresh().
        Assert.Equal({"No.", "Time", "Thermocouple", "Environment"}, f.DataGridView1.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        Assert.True(Until(Function() f.Lab_AV.Text <> "Avg Temp:"))
        Assert.Equal("Avg Temp:20.25", f.Lab_AV.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub SwitchLanguage_ChangesTheTextsAndIsKept()
        Fresh()
        Dim f As DLH1000.main = OpenMain()
        f.cboLanguage.SelectedIndex = 1
        ' Changing the combo index must switch the texts at once, without reopening the window.
        Assert.Equal({"设置", "选择语言", "热电偶"}, {f.tabSetting.Text, f.gboxSelectLanguage.Text, f.DataGridView1.Columns(2).HeaderText})
        Assert.True(Until(Function() f.Lab_max.Text.StartsWith("最高温度:")))
        f.Close()
        Dim again As DLH1000.main = OpenMain()
        Assert.Equal({"设置", "简体中文"}, {again.tabSetting.Text, again.cboLanguage.Text})
        Assert.True(Until(Function() again.Lab_min.Text.StartsWith("最低温度:")))
        Dim minText As String = again.Lab_min.Text
        again.cboLanguage.SelectedIndex = 0
        Assert.Equal({"Setting", "Exit", "Select Language"}, {again.tabSetting.Text, again.btnExit.Text, again.gboxSelectLanguage.Text})
        ' Only the label prefix is swapped when going back to English and the number after it is
        ' kept, so the minimum survives a language change.
        Assert.Equal(minText.Replace("最低温度:", "Min Temp:"), again.Lab_min.Text)
        again.Close()
    End Sub

    <Theory>
    <InlineData(Nothing, Nothing, "COM3", "Waiting", 0)>
    <InlineData("-1", Nothing, "Open error", "Waiting", 1)>
    <InlineData("0", Nothing, "Device error", "Waiting", 1)>
    <InlineData(Nothing, "0x10", "COM3", "ERRtype", 0)>
    Public Sub Device_IsOpenedAndChecked(port As String, id As String, com As String, state As String, boxes As Integer)
        Fresh()
        ' Passing Nothing removes the variable, so the first row runs with neither set. The rows
        ' then expect a normal start, an open failure, a device failure and a wrong device type.
        Environment.SetEnvironmentVariable("TH1000_PORT", port)
        Environment.SetEnvironmentVariable("TH1000_ID", id)
        Using d As New Dialogs()
            Dim f As DLH1000.main = OpenMain()
            Assert.Equal(com, f.cboCOM.Text, ignoreCase:=True)
            Assert.Equal(state, f.Lab1000.Text)
            ' Reading is expected to run in every row except the ERRtype one, even when an open or
            ' device error box was shown.
            Assert.Equal(state <> "ERRtype", f.rabRead.Checked AndAlso f.Timer_sensor.Enabled)
            Assert.Equal(boxes, d.Seen.Count)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Reading_IsSmoothedCalibratedAndSummed()
        Fresh("30 20", "34 24")
        Settings.ThermometerOffset = -1
        Settings.ThermometerGain = 1.5
        Settings.errorT1000 = 0.25
        Settings.EnvironmentOffset = 1
        Settings.EnvironmentGain = 2
        Settings.ErrorRepair = 0.5
        Dim f As DLH1000.main = OpenMain()
        ' raw 30/20, then 34/24 smoothed with them to 32/22; each offset, gain, then repair
        Assert.True(Until(Function() f.Lab1000.Text = "46.75 C"))
        ' Worked through, the thermocouple gives (32 − 1) × 1.5 + 0.25 = 46.75 and the environment
        ' (22 + 1) × 2 + 0.5 = 46.50. The first reading gives (30 − 1) × 1.5 + 0.25 = 43.75 and
        ' (20 + 1) × 2 + 0.5 = 42.50. The average 44.5 is (42.5 + 46.5) / 2, from the environment
        ' values.
        Assert.Equal("46.50 C", f.Lab75.Text)
        Assert.Equal("Max Temp:46.75", f.Lab1000max.Text)
        Assert.Equal("Min Temp:43.75", f.Lab1000min.Text)
        Assert.Equal("Max Temp:46.50", f.Lab_max.Text)
        Assert.Equal("Min Temp:42.50", f.Lab_min.Text)
        Assert.Equal("Avg Temp:44.5", f.Lab_AV.Text)
        Assert.Equal("46.75 C", f.NotifyIcon1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Reading_IsCalibratedOnceWhileTheNextIsRead()
        Fresh("30 20")
        ' Calibrated once, 30 shows as (30 + 10) × 2 = 80. A second pass over that value would
        ' give (80 + 10) × 2 = 180, so any text other than 80.00 C in shown fails the test.
        Settings.ThermometerOffset = 10
        Settings.ThermometerGain = 2
        Dim f As DLH1000.main = OpenMain()
        Dim shown As New List(Of String)
        AddHandler f.Lab1000.TextChanged, Sub() shown.Add(f.Lab1000.Text)
        ' many ticks, each meeting the read it starts
        f.Timer_sensor.Interval = 10
        ' Waits the full limit while the 10 ms timer fires many times.
        Until(Function() False, 2)
        f.Close()
        Assert.Equal({"80.00 C"}, shown.Distinct())
    End Sub

    <Theory>
    <InlineData("100 0", 1, "212.00 F", "32.00 F")>
    <InlineData("1023.75 20", 0, "ERRtype", "20.00 C")>
    <InlineData("25 20,1023.75 20", 0, "ERRtype", "20.00 C")>
    Public Sub Reading_ShowsTheUnitAndTheThermocoupleError(lines As String, unit As Integer, thermocouple As String, environment As String)
        ' The lines are split at commas into successive readings. With unit 1, 100 and 0 show as
        ' 100 × 9 / 5 + 32 = 212 and 32 F. 1023.75 marks a thermocouple error while the
        ' environment still shows. In the last row the error reading must not be averaged with the
        ' earlier 25, which would give 524.38.
        Fresh(lines.Split(","c))
        Settings.Temp_UnitCF = unit
        Dim f As DLH1000.main = OpenMain()
        Assert.True(Until(Function() f.Lab1000.Text = thermocouple))
        Assert.Equal(environment, f.Lab75.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Reading_AfterTheThermocoupleErrorShowsTheNewReading()
        Fresh("25 20", "1023.75 20", "25 20")
        Dim f As DLH1000.main = OpenMain()
        Dim errorSeen As Boolean = False
        AddHandler f.Lab1000.TextChanged, Sub() errorSeen = errorSeen OrElse f.Lab1000.Text = "ERRtype"
        ' Coming back to exactly 25.00 C shows the error reading was kept out of the smoothing.
        Assert.True(Until(Function() errorSeen AndAlso f.Lab1000.Text <> "ERRtype"))
        Assert.Equal("25.00 C", f.Lab1000.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Reading_StopsOnStopAndOnADeviceError()
        Fresh()
        Dim f As DLH1000.main = OpenMain()
        f.rabStop.Checked = True
        Assert.False(f.Timer_sensor.Enabled)
        f.rabRead.Checked = True
        Assert.True(f.Timer_sensor.Enabled)
        ' Setting TH1000_ERR while reading runs makes a later tick fail. That failure is expected
        ' to select Stop, turn the timer off and show exactly one box.
        Environment.SetEnvironmentVariable("TH1000_ERR", "2")
        Using d As New Dialogs()
            Assert.True(Until(Function() f.rabStop.Checked))
            Assert.False(f.Timer_sensor.Enabled)
            Assert.Single(d.Seen)
        End Using
        f.Close()
    End Sub

    <Fact>
    Public Sub Alarm_RunsTheChosenProgramPastALimitAndKeepsTheChoice()
        Dim dir As String = Fresh()
        Dim program As String = Path.Combine(dir, "alarm.exe")
        Dim marker As String = Path.Combine(dir, "alarm-ran")
        ' The alarm program is a shell script given an .exe name and made executable with chmod,
        ' so this test needs a Unix-like system. The script only touches the marker file when run.
        File.WriteAllText(program, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x " & program).WaitForExit()
        Dim f As DLH1000.main = OpenMain()
        f.TabControl1.SelectedTab = f.tabSetting
        Using New Dialogs(Sub(dialog) ChooseFile(dialog, program))
            f.btnTExeBro.PerformClick()
        End Using
        f.chkTAExe.Checked = True
        ' An upper limit of 25 lies below the 25.50 C thermocouple value seen after Fresh() in the
        ' logging test, so the program should run once the box is checked.
        f.txtTherUpper.Text = "25"
        Assert.True(Until(Function() File.Exists(marker)))
        f.Close()
        Dim again As DLH1000.main = OpenMain()
        ' The chosen path and alarm kind must come back after reopening, with sound left off.
        Assert.Equal(program, again.txtTExePath.Text)
        Assert.True(again.chkTAExe.Checked)
        Assert.False(again.chkTASound.Checked)
        again.Close()
    End Sub

    <Fact>
    Public Sub Logging_AddsGridRowCurvePointAndCsvRow()
        Dim dir As String = Fresh()
        Settings.RecordFile = True
        Dim f As DLH1000.main = OpenMain()
        ' Waiting for more than two rows lets the first reading settle in row 0 with number 1.
        Assert.True(Until(Function() f.DataGridView1.Rows.Count > 2))
        Dim row As DataGridViewRow = f.DataGridView1.Rows(0)
        Assert.Equal({"1", "25.50 C", "20.25 C"}, {row.Cells(0).Value.ToString(), row.Cells(2).Value, row.Cells(3).Value})
        ' Series 0 holds the environment value and series 1 the thermocouple value.
        Assert.True(f.TChart1.Series(0).Points.Count >= 2)
        Assert.Equal(20.25F, f.TChart1.Series(0).Points(0).Y)
        Assert.Equal(25.5F, f.TChart1.Series(1).Points(0).Y)
        f.Close()
        ' Single requires exactly one DLH1000 csv in the folder. Its header starts with NO, yet
        ' the rows are padded with spaces, as the last assert expects.
        Dim csv() As String = File.ReadAllLines(Directory.GetFiles(dir, "DLH1000*.csv").Single())
        Assert.StartsWith("NO,", csv(0))
        Assert.Contains(csv, Function(l) l.StartsWith("1    ") AndAlso l.EndsWith("25.50 C      20.25 C"))
    End Sub

    <Fact>
    Public Sub ShowData_ShowsTheChosenCsv()
        Dim dir As String = Fresh()
        Dim csv As String = Path.Combine(dir, "DLH1000-old.csv")
        File.WriteAllText(csv, "NO,       DateTime" & vbLf & "1    then   25.50 C" & vbLf)
        Dim f As DLH1000.main = OpenMain()
        f.TabControl1.SelectedTab = f.tabShowData
        Using New Dialogs(Sub(dialog) ChooseFile(dialog, csv))
            f.btnBrowse.PerformClick()
        End Using
        ' Both sides are trimmed at the end, so a difference only in the final line break does not
        ' fail the test.
        Assert.Equal(File.ReadAllText(csv).TrimEnd(), f.RBox.Text.TrimEnd())
        f.Close()
    End Sub

    <Fact>
    Public Sub Email_ReportIsSentOverSmtpAndSettingsKept()
        Fresh()
        ' The listener is opened before main so the first send finds port 25 answering, and it is
        ' disposed only after the window closes.
        Using server As New SmtpListener()
            Dim f As DLH1000.main = OpenMain()
            Assert.True(Until(Function() f.Lab75.Text = "20.25 C"))
            f.txtprefix.Text = "Lab 2"
            f.rabSendserial.Checked = True
            SendMailToLocalhost(f, 1500)
            ' Waits up to 15 for the ratio to leave its starting text, then stops sending at once
            ' so that 1 success/1 total still holds.
            Assert.True(Until(Function() f.labSendRatio.Text <> "0 success/0 total", 15))
            f.rabEmailStop.Checked = True
            Assert.Equal("1 success/1 total", f.labSendRatio.Text)
            Dim mail As String = server.Mails.Single()
            Assert.Contains("Subject: Lab 2", mail)
            ' The body is taken from the first empty line on. The line feeds at its start are
            ' skipped by Convert.FromBase64String, which ignores white space, and the bytes are
            ' decoded as UTF-8.
            Dim body As String = Text.Encoding.UTF8.GetString(Convert.FromBase64String(mail.Substring(mail.IndexOf(vbLf & vbLf))))
            Assert.StartsWith("DLH1000:Thermocouple:25.50 C Environment:20.25 C  Time:", body)
            f.TabControl1.SelectedTab = f.tabEmail
            Using d As New Dialogs()
                ' Saving the Email settings shows one box, and a new window reads the values back
                ' after the listener is gone.
                f.btnSaveSetting.PerformClick()
                Assert.Single(d.Seen)
            End Using
            f.Close()
        End Using
        Dim again As DLH1000.main = OpenMain()
        Assert.Equal({"localhost", "logger@localhost", "lab@localhost", "Lab 2"}, {again.TBhost.Text, again.TBemail.Text, again.TBreceiveEmail.Text, again.txtprefix.Text})
        Assert.True(again.rabSendserial.Checked)
        again.Close()
    End Sub

    <Fact>
    Public Sub Email_AlarmMailGoesOutPastTheEnvironmentLimitWhileTheThermocoupleShowsError()
        ' 1023.75 gives ERRtype while 45 lies above the environment limit of 40 that the settings
        ' test finds saved by default, so the alarm mail comes from the environment alone.
        Fresh("1023.75 45")
        Using server As New SmtpListener()
            Dim f As DLH1000.main = OpenMain()
            Assert.True(Until(Function() f.Lab1000.Text = "ERRtype"))
            f.rabSendAlarm.Checked = True
            SendMailToLocalhost(f, 500)
            Assert.True(Until(Function() server.Mails.Count > 0))
            f.rabEmailStop.Checked = True
            f.Close()
        End Using
    End Sub

    ''' <summary>Fills the Email tab for the local listener and starts sending every interval (ms).</summary>
    Private Sub SendMailToLocalhost(ByVal f As DLH1000.main, ByVal interval As Integer)
        f.TBhost.Text = "localhost"
        f.TBemail.Text = "logger@localhost"
        f.TBreceiveEmail.Text = "lab@localhost"
        f.timer_Email.Interval = interval
        ' Send is checked last so the host, addresses and interval are in place before sending
        ' starts.
        f.rabEmailSend.Checked = True
    End Sub

    <Fact>
    Public Sub Settings_SaveFolderChosenAndSavedIsWhereTheCsvLands()
        ' Saving after changing only TSoundAlarm must leave SaveDir at its default.
        Defaults()
        Settings.TSoundAlarm = True
        Settings.Save()
        Settings.Reload()
        Assert.Equal("C:\DLH1000", Settings.SaveDir)
        Dim dir As String = Fresh()
        Dim chosen As String = Directory.CreateDirectory(Path.Combine(dir, "chosen")).FullName
        Dim f As DLH1000.main = OpenMain()
        f.TabControl1.SelectedTab = f.tabSetting
        Using New Dialogs(Sub(dialog) ChooseSubfolder(dialog, "chosen"))
            f.btnSaveDir.PerformClick()
        End Using
        Assert.Equal(chosen, f.txtSaveDir.Text)
        f.rabRecordFile.Checked = True
        Using d As New Dialogs()
            f.btnOK.PerformClick()
            Assert.Single(d.Seen)
        End Using
        ' The OK box confirms the save, and recording then writes the csv into the chosen folder.
        Assert.True(Until(Function() Directory.GetFiles(chosen, "DLH1000*.csv").Any()))
        ' a non-numeric entry is told and stops the save, and no setting stays half changed
        f.txtEnviUpper.Text = "33"
        f.txtTherGain.Text = "abc"
        Using d As New Dialogs()
            f.btnOK.PerformClick()
            Assert.Single(d.Seen)
        End Using
        ' EnviUpper is still 40 in memory, so the valid 33 was not applied before the bad gain
        ' stopped the save.
        Assert.Equal(40, Settings.EnviUpper)
        f.Close()
        Settings.Reload()
        ' After reload the chosen folder is kept and both limits are still 100 and 40, so the
        ' failed save stored none of its entries.
        Assert.Equal({chosen, "100", "40"}, {Settings.SaveDir, Settings.TherUpper.ToString(), Settings.EnviUpper.ToString()})
    End Sub

    <Fact>
    Public Sub StartupMode_AutoLogStartsLoggingMailAndRecording()
        Fresh()
        Dim f As DLH1000.main = OpenMain()
        ' Only the auto-log choice is made here. Reopening must then start mail sending, its timer
        ' and file recording by itself.
        f.rabLogAuto.Checked = True
        f.Close()
        Dim again As DLH1000.main = OpenMain()
        Assert.True(again.rabLogAuto.Checked)
        Assert.True(again.rabEmailSend.Checked AndAlso again.timer_Email.Enabled)
        Assert.True(again.rabRecordFile.Checked)
        again.Close()
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        Fresh()
        Dim f As DLH1000.main = OpenMain()
        ' IsDisposed shows the button closed the form rather than hiding it.
        f.btnExit.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
