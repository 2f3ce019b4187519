' Runs a temperature logger that reads a thermocouple and an ambient sensor through
' PublicSPContorl, then shows, charts, logs, mails and raises alarms on the readings.
' Timer_sensor_Tick starts threadRead on a worker thread whenever threadFlag is True. threadRead
' fetches and smooths the readings into the shared fields temp1000, Temp_Buffer, rawTemp, lastTemp
' and lastEnvir, then sets threadFlag back. The next tick calibrates those fields, converts units
' and writes them into Lab1000 and Lab75. The logging, alarm and email code reads back those label
' texts with Val, so the displayed text is the data they pass on. Most settings handlers save only
' once isFormLoadOver is True, so restoring controls during load does not write settings back.
Imports System.Runtime
Imports System.Text
Imports System.IO.Ports
Imports System.Threading
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Net.Mail

Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the value from the last character backwards, the i-th from the right weighted by
    ''' 16^i; for example "1A" gives 10 from 'A' plus 1*16 from '1', so 26. Any character that is
    ''' not a hex digit resets the total gathered so far to 0, and digits to its left keep adding.
    ''' An empty string gives 0.
    ''' </summary>
    Public Function HexToBcd(ByVal str As String) As Double
        str = Trim(str)
        Dim nHex As Double = 0
        Dim strTemp As String
        Dim len1 As Integer = Len(str)
        Dim i As Integer
        For i = 0 To len1 - 1
            ' Mid is 1-based, so i = 0 picks the last character and i = len1 - 1 picks the first.
            strTemp = Mid(str, len1 - i, 1)
            Select Case strTemp
                Case "a", "A"
                    nHex = nHex + 10 * (16 ^ i)
                Case "b", "B"
                    nHex = nHex + 11 * (16 ^ i)
                Case "c", "C"
                    nHex = nHex + 12 * (16 ^ i)
                Case "d", "D"
                    nHex = nHex + 13 * (16 ^ i)
                Case "e", "E"
                    nHex = nHex + 14 * (16 ^ i)
                Case "f", "F"
                    nHex = nHex + 15 * (16 ^ i)
                Case "0" To "9"
                    nHex = nHex + Val(strTemp) * 16 ^ i
                Case Else
                    nHex = 0
            End Select
        Next
        Return nHex
    End Function


    Public Sub CheckDevice()

        ' When ReadValue(&H58) does not return &H5B, reading is stopped and the radio buttons are
        ' set to match; otherwise the sensor timer starts and the label shows the localised
        ' "Waiting" text.
        If PublicSPContorl.ReadValue(&H58) <> &H5B Then '错误Err
            Lab1000.Text = "ERRtype"
            Lab1000.BackColor = Color.Brown
            Timer_sensor.Enabled = False
            rabRead.Checked = False
            rabStop.Checked = True
        Else
            Lab1000.Text = indexHtValue(htShowText, "Waiting")
            Lab1000.BackColor = Color.Lime
            Timer_sensor.Enabled = True
            rabRead.Checked = True
            rabStop.Checked = False
        End If

    End Sub

    Public Sub GetSerialPortNames()

        ' Get a list of serial port names.
        For Each sp As String In My.Computer.Ports.SerialPortNames
        Next
    End Sub

    Public Function ReceiveSerialData() As String
        Dim Incoming As String
        Dim strReturn As String
        strReturn = ""
        ' Receive strings from a serial port.
        Using sp As IO.Ports.SerialPort = My.Computer.Ports.OpenSerialPort("COM4")
            ' ReadExisting returns only what is already buffered, so the loop ends at the first
            ' empty read. Each chunk gets its own line break, and the Using block closes COM4 even
            ' when nothing arrives.
            Do
                Incoming = sp.ReadExisting()
                If String.IsNullOrEmpty(Incoming) Then
                    Exit Do
                Else
                    strReturn = strReturn & Incoming & vbNewLine
                End If
            Loop
        End Using
        Return strReturn
    End Function

    Function COMname() As String
        Dim p As String
        Dim p2 As String
        Dim name As String
        name = ""
        ' Str puts a leading space before positive numbers, which Trim removes, giving "COM1"
        ' through "COM40". The loop does not stop at a match, so the highest-numbered matching
        ' port is returned, or "" if none matches.
        For i As Byte = 1 To 40
            p = "COM" + Trim(Str(i)) + Trim(Chr(0))
            p2 = "\\.\" + p

            If CH341PTDLL.CH341PtNameIsCH341(p2) Then
                name = p
                ' Any match starts sensor reading at once, before the caller gets the name.
                Timer_sensor.Enabled = True
            End If
        Next
        Return name
    End Function

    Private Sub Draw()
        Dim g As Graphics = CreateGraphics
        g.DrawLine(New Pen(Color.Blue), 10, 10, 100, 100)
        g.DrawLine(New Pen(Color.Red), 30, 30, 30, 30)
        g.DrawLine(New Pen(Color.Red), 3, 3, 3, 3) 'new pen red
        g.DrawEllipse(New Pen(Color.Red), 30, 30, 30, 30)
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' OpenMode.Output creates the file in the current directory, or empties it if it exists,
        ' under file number 1, which FileClose then releases.
        FileOpen(1, "TEMPer.bmp", OpenMode.Output)

        FileClose(1)
    End Sub


    ''' <summary>
    ''' Both unit radios share this handler. The setting takes effect on the next completed read in
    ''' Timer_sensor_Tick, but it is not saved to disk here.
    ''' </summary>
    Private Sub RB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rabUnitC.CheckedChanged, rabUnitF.CheckedChanged
        If rabUnitC.Checked = True Then My.Settings.Temp_UnitCF = 0
        If rabUnitF.Checked = True Then My.Settings.Temp_UnitCF = 1
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer_sensor.Enabled = False
        Lab1000.Text = "stop"
    End Sub


    Public Sub SaveData()

        Dim filePath As String = My.Settings.SaveDir
        Dim filePathname As String
        Dim FileNamedatetime As String
        ' Month, day and hour have no zero padding. Because the name changes with the hour, each
        ' clock hour gets its own CSV file, and all rows from that hour go into it.
        FileNamedatetime = System.DateTime.Now.Year & "Y" & System.DateTime.Now.Month & "M" & System.DateTime.Now.Day & "D" & _
        System.DateTime.Now.Hour & "h"
        filePathname = filePath & "\DLH1000" & FileNamedatetime & ".csv"

        'create dir and file
        If Not My.Computer.FileSystem.DirectoryExists(filePath) Then
            My.Computer.FileSystem.CreateDirectory(filePath)
        End If

        Try
            ' The header is written only when the file is new, so each hourly file starts with
            ' exactly one header line.
            If Not File.Exists(filePathname) Then
                My.Computer.FileSystem.WriteAllText(filePathname, "NO,       DateTime,      Thermocouple,  environment" & vbNewLine, True)
            End If
            ' A row holds the current ListCurve count and the label texts with their unit suffix,
            ' so a row written while the thermocouple is in error holds "ERRtype". Any write
            ' failure is swallowed, and that row is lost without notice.
            My.Computer.FileSystem.WriteAllText(filePathname, ListCurve & "    " & DateTime.Now & "   " & Lab1000.Text & "      " & Lab75.Text & vbNewLine, True)
        Catch ex As Exception

        End Try

        '**************************End log Write
    End Sub

    'Send command to read data from sensor
    Private Sub Timer_sensor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_sensor.Tick



        ' A device error count above 1 stops reading for good; it restarts only when the user
        ' selects reading again, through RB_read_CheckedChanged.
        If PublicSPContorl.GetLastErr > 1 Then
            Timer_sensor.Enabled = False
            rabStop.Checked = True
            MessageBox.Show("Device error")
            Exit Sub
        End If

        ' threadFlag is True only between the end of one threadRead and the start of the next, so
        ' a tick that comes while a read is still running skips straight to the alarm checks.
        If threadFlag = True Then
            If Read_flag = 0 Then
                Lab75.ForeColor = Color.Red
                Lab1000.ForeColor = Color.Red
            End If
            If Read_flag = 255 Then
                Lab75.ForeColor = Color.Blue
                Lab1000.ForeColor = Color.Blue
            End If
            ' Inverting Read_flag on each completed read makes the two readings alternate between
            ' the red and blue colours above.
            Read_flag = Not Read_flag

            'Read environment
            If firstThreadRead = False Then


                ' Calibration is (reading + offset) * gain, plus a fixed correction; for example,
                ' a reading of 20 with offset 1, gain 1.1 and errorT1000 0.5 gives (20 + 1) * 1.1
                ' + 0.5 = 23.6. threadRead saved lastTemp and lastEnvir before this step, so the
                ' smoothing history stays uncalibrated.
                Temp_Buffer = (Temp_Buffer + My.Settings.EnvironmentOffset) * My.Settings.EnvironmentGain
                '不需要判断

                'Read temperature
                temp1000 = (temp1000 + My.Settings.ThermometerOffset) * My.Settings.ThermometerGain
                'Temp_Buffer换算wendu*****************************
                Temp_Buffer += My.Settings.ErrorRepair
                temp1000 += My.Settings.errorT1000
                ' Fahrenheit is C * 9 / 5 + 32; for example, 25 C becomes 77 F. The shared fields
                ' hold the converted value from here on, so max, min and average follow the chosen
                ' unit.
                If My.Settings.Temp_UnitCF = 1 Then
                    ' Unit changed C to F
                    Temp_Buffer = ((Temp_Buffer * 9 / 5) + 32)
                    temp1000 = ((temp1000 * 9 / 5) + 32)

                    Lab75.Text = Format(Temp_Buffer, "##0.00") & " F"
                    Lab1000.Text = Format(temp1000, "##0.00") & " F"
                Else
                    Lab1000.Text = Format(temp1000, "##0.00") & " C"
                    Lab75.Text = Format(Temp_Buffer, "##0.00") & " C"
                End If
                ' Once this flag is True, TimerLogData_Tick starts adding rows, so nothing is
                ' logged before the first real value appears.
                firstValueShown = True
                NotifyIcon1.Text = Lab1000.Text
                'Read Max Temp
                If Temp_Buffer > maxTEMP Then
                    maxTEMP = Temp_Buffer
                    Lab_max.Text = indexHtValue(htShowText, "Max") + Format(maxTEMP, "0.00")
                End If

                'Read Min Temp
                If Temp_Buffer < minTEMP Then
                    minTEMP = Temp_Buffer
                    Lab_min.Text = indexHtValue(htShowText, "Min") + Format(minTEMP, "0.00")
                End If

                ' Each new value is averaged with the previous average, not with all values; for
                ' example, a previous average of 20 and a new reading of 30 give 25, and another
                ' 30 gives 27.5. Recent readings therefore weigh most.
                avtemp = Format((avtemp + Temp_Buffer) / 2, "0.00")
                Lab_AV.Text = indexHtValue(htShowText, "Avg") & avtemp

                'Read max temp
                ' The device's error value is checked on the raw reading, before smoothing and
                ' calibration change it.
                If rawTemp = 1023.75 Then

                    ' Setting this to False stops TimerLogData_Tick from plotting the thermocouple
                    ' series until a valid reading sets it back to True.
                    My.Settings.Lab1000 = False


                    Lab1000.Text = "ERRtype"
                    Lab1000.BackColor = Color.Brown
                    Lab1000max.Text = indexHtValue(htShowText, "Max")
                    Lab1000min.Text = indexHtValue(htShowText, "Min")
                    Lab1000ave.Text = indexHtValue(htShowText, "Avg")
                Else
                    My.Settings.Lab1000 = True
                    If temp1000 > max1000 Then
                        max1000 = temp1000
                        Lab1000max.Text = indexHtValue(htShowText, "Max") & Format(max1000, "0.00")
                    End If

                    'Read min temp
                    If temp1000 < min1000 Then
                        min1000 = temp1000
                        Lab1000min.Text = indexHtValue(htShowText, "Min") + Format(min1000, "0.00")
                    End If

                    ' Same halving average as the ambient one, computed only from valid
                    ' thermocouple readings.
                    av1000 = Format((av1000 + temp1000) / 2, "0.00")
                    Lab1000ave.Text = indexHtValue(htShowText, "Avg") & av1000
                End If
            End If

            ' threadRead raises firstData once, after the first completed read, so
            ' MaXMinAverage_firstData runs on the tick that first shows values, after the labels
            ' above are filled.
            If firstData Then
                firstData = False
                MaXMinAverage_firstData()
            End If

            ' The next read starts only now that this tick is done with the shared temperature
            ' fields. threadFlag is cleared before Start so later ticks launch no second read;
            ' threadRead sets it back to True once it has written its reading.
            Dim thread1 As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf threadRead))
            threadFlag = False
            thread1.Start()
        End If
        ' Val reads the leading number of the label text, so "23.60 C" gives 23.6 and "ERRtype"
        ' gives 0. The check runs on every tick, including ticks with no new reading, so an
        ' out-of-range value fires the alarm again each tick.
        If Val(Lab1000.Text) > Val(txtTherUpper.Text) Or Val(Lab1000.Text) < Val(txtTherLower.Text) Then

            If chkTASound.Checked Then
                ' The wav path goes in as the Object argument of Thread.Start, which is why
                ' PlaySound takes an Object. Sounds from successive ticks can overlap.
                Dim sThread As New System.Threading.Thread(AddressOf PlaySound)
                sThread.IsBackground = True
                sThread.Start(txtTWavPath.Text)
            End If
            If chkTAExe.Checked Then
                ' Runs on the UI thread and starts a new process on each tick while the value
                ' stays out of range.
                executeFile(txtTExePath.Text)

            End If
        End If

        If Val(Lab75.Text) > Val(txtEnviUpper.Text) Or Val(Lab75.Text) < Val(txtEnviLower.Text) Then
            If chkEASound.Checked Then
                Dim sThread As New System.Threading.Thread(AddressOf PlaySound)
                sThread.IsBackground = True
                sThread.Start(txtEWavPath.Text)
            End If
            If chkEAExe.Checked Then
                executeFile(txtEExePath.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Plays the alarm .wav to its end on the calling (background) thread. A missing file or
    ''' sound device is caught, so the alarm thread never ends the program.
    ''' </summary>
    Public Sub PlaySound(ByVal wavPath As Object)
        Try
            ' CStr turns the thread argument back into the path string.
            Using player As New System.Media.SoundPlayer(CStr(wavPath))
                player.PlaySync()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts the alarm program. An empty or missing path is caught and reading goes on.
    ''' </summary>
    Public Sub executeFile(ByVal path As String)
        Try
            Process.Start(path)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub threadRead()
        Dim newTemp As Double
        Dim newEnvir As Double
        ' Seeding with the current values gives GetTH1000Too starting values for both readings.
        newTemp = temp1000
        newEnvir = Temp_Buffer

        PublicSPContorl.GetTH1000Too(newTemp, newEnvir)
        Temp_Buffer = newEnvir
        temp1000 = newTemp
        ' After an error reading, the thermocouple's smoothing starts again from the new reading.
        If rawTemp = 1023.75 Then lastTemp = temp1000
        rawTemp = newTemp
        ' On the very first read, lastTemp and lastEnvir are seeded with the reading itself, so
        ' the first smoothed value equals the reading.
        If firstRead Then
            lastTemp = temp1000
            lastEnvir = Temp_Buffer
            firstRead = False

        End If

        ' Two-point smoothing of the new reading against the previous smoothed value; for example,
        ' lastTemp 20 and a new reading of 30 give 25, which also becomes the next lastTemp.
        temp1000 = (lastTemp + temp1000) / 2
        Temp_Buffer = (lastEnvir + Temp_Buffer) / 2

        lastTemp = temp1000
        lastEnvir = Temp_Buffer

        If firstThreadRead = True Then
            firstThreadRead = False
            firstData = True
        End If
        ' Set last, after every shared field is written, so the next sensor tick sees a complete
        ' reading.
        threadFlag = True
    End Sub


    Private Sub Timer_read_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Disables sensor reading on every second call, when Read_flag holds &HFF, and then
        ' inverts the flag.
        If Read_flag = &HFF Then
            Timer_sensor.Enabled = False

        End If
        Read_flag = Not Read_flag
    End Sub

    'start button
    Private Sub Button2_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Restarts row and chart numbering from zero; the grid rows are left as they are.
        ListCurve = &H0

        TChart1.ClearChart()
        INTTeechart()
    End Sub

    Private Sub TimerLogData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLogData.Tick
        If rabRead.Checked = True And firstValueShown Then
            ListCurve = ListCurve + 1
            ' ListCurve serves as both the row number and the chart's X value, so grid rows and
            ' chart points share the same index.
            DataGridView1.Rows.Add(ListCurve, System.DateTime.Now, Lab1000.Text,
                Lab75.Text)

            With DataGridView1
                ' Keeps the newest row in view and selected as rows are added.
                .FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
                .Rows(.Rows.Count - 1).Selected = True
            End With
            ' Series 0 holds the ambient readings and series 1 the thermocouple ones, each point
            ' labelled with the local long time.
            TChart1.Series(0).AddXY(ListCurve, Val(Lab75.Text), FormatDateTime(Now, DateFormat.LongTime).ToString, 1)
            If My.Settings.Lab1000 Then
                TChart1.Series(1).AddXY(ListCurve, Val(Lab1000.Text), FormatDateTime(Now, DateFormat.LongTime).ToString, 1)
            End If
        End If

        ' Writing to the file depends only on the record option, not on whether reading is on, so
        ' rows keep coming with the last shown label texts.
        If rabRecordFile.Checked Then
            SaveData()
        End If

        If (ListNo > 32000) Then
            ListNo = 1
            DataGridView1.Rows.Clear()
        End If

    End Sub


    Private Sub RB_read_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rabRead.CheckedChanged
        ' The sensor timer simply follows the radio button; the stop radio turns it off through
        ' this same event.
        Timer_sensor.Enabled = rabRead.Checked
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.InitialDirectory = txtOpenDir.Text
        openFileDialog1.Filter = "RichTextBox files (*.csv)|*.csv"
        openFileDialog1.FilterIndex = 1
        ' The dialog result is not checked. A cancelled dialog leaves FileName empty, so nothing
        ' is loaded.
        openFileDialog1.ShowDialog()
        If openFileDialog1.FileName <> "" Then
            RBox.LoadFile(openFileDialog1.FileName, RichTextBoxStreamType.PlainText)
        End If

    End Sub


    ''' <summary>
    ''' The "..." buttons of the alarms: the chosen .wav or .exe fills its box and is kept in its
    ''' setting, which Form1_Load reads back.
    ''' </summary>
    Private Sub btnAlarmBro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTWavBro.Click, btnTExeBro.Click, btnEWavBro.Click, btnEExeBro.Click
        ' One handler serves all four buttons. The sender decides the target box and the setting
        ' name, and any other sender falls into the last branch.
        Dim txtPath As TextBox
        Dim settingName As String
        If sender Is btnTWavBro Then
            txtPath = txtTWavPath : settingName = "soundTWavPath"
        ElseIf sender Is btnTExeBro Then
            txtPath = txtTExePath : settingName = "exeTPath"
        ElseIf sender Is btnEWavBro Then
            txtPath = txtEWavPath : settingName = "soundEWavPath"
        Else
            txtPath = txtEExePath : settingName = "exeEPath"
        End If
        Dim openFileDialog1 As New OpenFileDialog()
        ' The setting-name prefix picks the file filter, so the names beginning with "sound" must
        ' stay the wav settings.
        If settingName.StartsWith("sound") Then
            openFileDialog1.Filter = "Wav files (*.wav)|*.wav"
        Else
            openFileDialog1.Filter = "Exe files (*.exe)|*.exe"
        End If
        openFileDialog1.FilterIndex = 1
        openFileDialog1.ShowDialog()
        If openFileDialog1.FileName <> "" Then
            txtPath.Text = openFileDialog1.FileName
            ' Settings are set by name, so each string must match a declared setting exactly, or
            ' the assignment fails at run time.
            My.Settings(settingName) = openFileDialog1.FileName
            My.Settings.Save()
        End If
    End Sub

    Private Sub chkAlarm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTASound.CheckedChanged, chkTAExe.CheckedChanged, chkEASound.CheckedChanged, chkEAExe.CheckedChanged
        If isFormLoadOver = True Then
            ' All four alarm choices are saved together whichever box changed, so the settings
            ' always match the current boxes.
            My.Settings.TSoundAlarm = chkTASound.Checked
            My.Settings.TExeAlarm = chkTAExe.Checked
            My.Settings.ESoundAlarm = chkEASound.Checked
            My.Settings.EExeAlarm = chkEAExe.Checked
            My.Settings.Save()
        End If
    End Sub

    Private Sub rabLogAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rabLogAuto.CheckedChanged
        If isFormLoadOver = True Then
            My.Settings.RunStartUp = rabLogAuto.Checked
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the chosen language (settings and LanguageDefine.xml) and shows the window in it.
    ''' </summary>
    Private Sub cboLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedIndexChanged
        If isFormLoadOver = True Then
            My.Settings.Language = cboLanguage.SelectedIndex
            LanguageSwitch.WriteDefaultLanguage(cboLanguage.SelectedValue)
            My.Settings.Save()
            LanguageSwitch.getNames(Me, cboLanguage.SelectedValue)
            Dim oldShowText As Hashtable = htShowText
            htShowText = LanguageSwitch.ReadShowTextResource(Me.Name, cboLanguage.SelectedValue)
            ' The max/min/avg labels keep their numbers; only their leading text changes.
            For Each lab As Label In {Lab_max, Lab_min, Lab_AV, Lab1000max, Lab1000min, Lab1000ave}
                For Each key As String In {"Max", "Min", "Avg"}
                    Dim oldPrefix As String = indexHtValue(oldShowText, key)
                    If oldPrefix <> "" AndAlso lab.Text.StartsWith(oldPrefix) Then lab.Text = indexHtValue(htShowText, key) & lab.Text.Substring(oldPrefix.Length)
                Next
            Next
            For Each column As DataGridViewColumn In DataGridView1.Columns
                ' Each grid column's header is looked up by the column's Name, so column names
                ' double as text keys.
                column.HeaderText = indexHtValue(htShowText, column.Name)
            Next
        End If
    End Sub

    Private Sub cbCOM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If isFormLoadOver = True Then
            currDev = cboCOM.SelectedIndex
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Text is converted implicitly to the setting types. A non-numeric entry throws; the Catch
        ' tells the user and drops the settings changed before it, so nothing is half saved.
        Try
            My.Settings.errorT1000 = TB_couple.Text
            My.Settings.ErrorRepair = TB_err.Text
            My.Settings.TherUpper = txtTherUpper.Text
            My.Settings.TherLower = txtTherLower.Text
            My.Settings.EnviUpper = txtEnviUpper.Text
            My.Settings.EnviLower = txtEnviLower.Text
            'Temp_UnitCF
            If rabUnitC.Checked = True Then My.Settings.Temp_UnitCF = 0
            If rabUnitF.Checked = True Then My.Settings.Temp_UnitCF = 1

            If isFormLoadOver = True Then
                My.Settings.ReadingInterval = NUD_read.Value
                My.Settings.RecordingInterval = nudRecord.Value
                ' Both intervals are entered in seconds and kept in milliseconds; for example, 5
                ' becomes 5000.
                TimerLogData.Interval = nudRecord.Value * 1000
                Timer_sensor.Interval = NUD_read.Value * 1000
            End If
            My.Settings.SaveDir = txtSaveDir.Text
            My.Settings.RecordFile = rabRecordFile.Checked


            ' The browse folder follows the save folder, so btnBrowse_Click opens where the log
            ' files are written.
            txtOpenDir.Text = txtSaveDir.Text

            My.Settings.ThermometerOffset = txtTherOffset.Text
            My.Settings.ThermometerGain = txtTherGain.Text
            My.Settings.EnvironmentOffset = txtEnviOffset.Text
            My.Settings.EnvironmentGain = txtEnviGain.Text
            My.Settings.Save()
            MessageBox.Show(indexHtValue(htShowText, "savesuccess"))

        Catch ex As Exception
            My.Settings.Reload()
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub timer_Email_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_Email.Tick
        Dim timeString As String = ""

        ' The body joins the label texts with their units, localised captions and the current
        ' time. In serial mode it is mailed on every tick.
        timeString = "DLH1000:" + indexHtValue(htShowText, "Thermocouple") + ":" + Lab1000.Text + " " + indexHtValue(htShowText, "Environment") + ":" + Lab75.Text
        timeString = timeString & "  " & indexHtValue(htShowText, "Time") & ":" & System.DateTime.Now
        If rabSendserial.Checked Then
            Dim sThread As New System.Threading.Thread(AddressOf sendEmail)
            sThread.IsBackground = True
            sThread.Start(timeString)
        ElseIf rabSendAlarm.Checked Then
            ' With the thermocouple in error, only the ambient limits decide.
            If Lab1000.Text = "ERRtype" Then
                If Val(Lab75.Text) <= Val(txtEnviLower.Text) Or Val(Lab75.Text) >= Val(txtEnviUpper.Text) Then
                    Dim sThread As New System.Threading.Thread(AddressOf sendEmail)
                    sThread.IsBackground = True
                    sThread.Start(timeString)
                End If
            Else
                ' Limits here are inclusive, using <= and >=, while the sound and program alarms
                ' in Timer_sensor_Tick use strict comparisons; a reading exactly on a limit sends
                ' mail but sounds no alarm.
                If Val(Lab1000.Text) <= Val(txtTherLower.Text) Or Val(Lab1000.Text) >= Val(txtTherUpper.Text) _
                Or Val(Lab75.Text) <= Val(txtEnviLower.Text) Or Val(Lab75.Text) >= Val(txtEnviUpper.Text) Then
                    Dim sThread As New System.Threading.Thread(AddressOf sendEmail)
                    sThread.IsBackground = True
                    sThread.Start(timeString)
                End If
            End If
        End If
    End Sub


    Delegate Sub SetTextCallback(ByVal [text] As String)

    Private Sub SetText(ByVal [text] As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.labSendRatio.InvokeRequired Then
            ' Re-enters SetText on the UI thread through Invoke, where InvokeRequired is False and
            ' the label is set directly.
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {([text])})
        Else
            labSendRatio.Text = [text]

        End If
    End Sub

    ''' <summary>
    ''' Runs on a background thread. The counters are updated atomically from whichever send
    ''' thread finishes, and the label goes through SetText.
    ''' </summary>
    Private Sub sendEmail(ByVal Mbody As String)
        'send email
        Try
            Using smtp As New SmtpClient()
                smtp.Host = TBhost.Text
                smtp.UseDefaultCredentials = False
                smtp.Credentials = New System.Net.NetworkCredential(TBname.Text, TBpassword.Text)
                smtp.DeliveryMethod = SmtpDeliveryMethod.Network
                Using Msg As New MailMessage(TBemail.Text, TBreceiveEmail.Text)
                    Msg.Subject = txtprefix.Text
                    Msg.Body = Mbody
                    Msg.BodyEncoding = Encoding.UTF8


                    ' The body is plain text but is sent marked as HTML.
                    Msg.IsBodyHtml = True
                    smtp.Send(Msg)
                End Using
            End Using
            ' Only a send that returns without an exception counts as a success; any failure,
            ' including bad settings, counts as an error.
            System.Threading.Interlocked.Increment(TotalSend_ok)
        Catch ex As Exception
            System.Threading.Interlocked.Increment(Totalsend_err)
        End Try
        ' + binds tighter than &, so the total is summed before joining; for example, 3 successes
        ' and 1 error give "3 success/4 total" in the current language's words.
        SetText(TotalSend_ok & " " & indexHtValue(htShowText, "success") & "/" & TotalSend_ok + Totalsend_err & " " & indexHtValue(htShowText, "total"))

    End Sub




    Private Sub rabEmailSend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rabEmailSend.CheckedChanged
        If rabEmailSend.Checked = True Then
            timer_Email.Enabled = True
        Else
            timer_Email.Enabled = False
        End If
    End Sub

    Private Sub btnSaveSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSetting.Click
        ' The six fields are joined with "^" in a fixed order, so any reader must split them in
        ' the same order, and a "^" typed into a field would shift the fields after it.
        My.Settings.EmailSetting = TBhost.Text & "^" & TBemail.Text & "^" & TBname.Text & "^" & TBpassword.Text & "^" & TBreceiveEmail.Text & "^" & txtprefix.Text
        ' With neither send mode selected, SendEmailType keeps its earlier value.
        If rabSendAlarm.Checked Then
            My.Settings.SendEmailType = 1
        ElseIf rabSendserial.Checked Then
            My.Settings.SendEmailType = 0
        End If
        My.Settings.SendMailTick = nudEmail.Value
        My.Settings.EmailRun = rabEmailSend.Checked
        My.Settings.Save()

        MessageBox.Show(indexHtValue(htShowText, "savesuccess"))

    End Sub

    Private Sub numEmail_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudEmail.ValueChanged
        If isFormLoadOver = True Then
            ' Minutes to milliseconds, as in Form1_Load. Saved at once, but only after load.
            timer_Email.Interval = nudEmail.Value * 60 * 1000
            My.Settings.SendMailTick = nudEmail.Value
            My.Settings.Save()
        End If


    End Sub

    Private Sub NUD_record_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRecord.ValueChanged
        If isFormLoadOver = True Then
            My.Settings.RecordingInterval = nudRecord.Value
            ' Seconds to milliseconds, as in OK_Button_Click; for example, 10 gives 10000.
            TimerLogData.Interval = nudRecord.Value * 1000
            My.Settings.Save()
        End If

    End Sub

    Private Sub btnSaveDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDir.Click
        FolderBrowserDialog1.SelectedPath = txtSaveDir.Text
        FolderBrowserDialog1.ShowDialog()
        ' Only the text box changes here; the folder is saved as SaveDir when OK is pressed.
        If FolderBrowserDialog1.SelectedPath <> "" Then txtSaveDir.Text = FolderBrowserDialog1.SelectedPath
    End Sub


End Class
