' Sets up the main window of a temperature logger: on load it picks and applies a UI language,
' opens the sensor port, checks the device and fills every control from saved settings, including
' alarm limits, calibration values, timer intervals and mail options. Captions come from the
' language table through indexHtValue, so that table must be loaded before any label or grid
' header is set. Closing by any path releases the sensor. A few helpers convert between numbers,
' binary text and two-digit hex text.
Imports System.Runtime.InteropServices

Imports System.Threading
Imports System.Timers
Imports System.threading.thread
Imports System.xml
Imports DLH1000.globalVariable

Imports System.IO.File


Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared fields belong to the class rather than to one form instance.
    ''' </summary>
    Public Shared currDev As Integer = 0     '当前所选设备号
    Public Shared datadir As String = "c:\DLH1000"


    Public Shared SendMailTick As Integer = 0
    Public Shared TotalSend_ok As Long = 0
    Public Shared Totalsend_err As Long = 0

    ''' <summary>
    ''' InitSensor reports its outcome in openPortName: -1 means the port would not open, 0 means a
    ''' device fault, and any other value is taken as the COM number. The radio buttons are left to
    ''' reflect whether reading is possible.
    ''' </summary>
    Public Sub OpenPort()
        Try
            PublicSPContorl.InitSensor(0, openPortName)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If openPortName = -1 Then
            MsgBox(indexHtValue(htShowText, "Open error"), MsgBoxStyle.OkOnly)
            cboCOM.Text = indexHtValue(htShowText, "Open error")
            rabRead.Checked = False
            rabStop.Checked = True
        ElseIf openPortName = 0 Then
            MessageBox.Show("Device error")
            cboCOM.Text = indexHtValue(htShowText, "Device error")
            rabRead.Checked = False
            rabStop.Checked = True
        Else
            rabRead.Checked = True
            rabStop.Checked = False
            cboCOM.Text = "COM" & openPortName
            ' The port box is locked once a port is open, so the choice cannot change while
            ' reading.
            cboCOM.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Does a linear search of the table and returns the first matching value. A missing key
    ''' returns Nothing, so a caption built as caption &amp; number then shows only the number.
    ''' </summary>
    Public Shared Function indexHtValue(ByVal ht As Hashtable, ByVal key As String) As String
        Dim de As DictionaryEntry
        For Each de In ht
            If de.Key = key Then
                Return de.Value
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The order here matters: the language is chosen and loaded before any caption is set, and the
    ''' port is opened before CheckDevice.
    ''' </summary>
    Public Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '语言类型资源切换
        GroupBox4.Hide()

        Dim setLag As FormFirsSelectLanguage

        '第一次加载程序弹出语言选择页面
        If My.Settings.firstRunProgramer Then
            setLag = New FormFirsSelectLanguage
            setLag.ShowDialog()
        End If

        '加载语言资源到控件上
        Dim language As String = LanguageSwitch.ReadDefaultLanguage()
        LanguageSwitch.getNames(Me, language)
        ' htShowText is read by every indexHtValue call below, so it must be set first.
        htShowText = LanguageSwitch.ReadShowTextResource(Me.Name, language)
        DataGridView1.Columns.Clear()
        DataGridView1.Columns.Add("NO", indexHtValue(htShowText, "NO"))
        DataGridView1.Columns.Add("Time", indexHtValue(htShowText, "Time"))
        DataGridView1.Columns.Add("Thermocouple", indexHtValue(htShowText, "Thermocouple"))
        DataGridView1.Columns.Add("Environment", indexHtValue(htShowText, "Environment"))


        cboLanguage.DataSource = LanguageSwitch.GetLanguageList()
        cboLanguage.DisplayMember = "languageName"
        cboLanguage.ValueMember = "languageValue"
        cboLanguage.SelectedIndex = My.Settings.Language
        INTTeechart()
        timer_Email.Enabled = False

        CHic = "T"

        RB_alarm2.Checked = True
        '初始化检测USB端口数目


        OpenPort()
        NotifyIcon1.Visible = True
        NotifyIcon1.Text = "templogger.example"

        RecordTimeInterval = My.Settings.RecordSavedat

        CheckDevice()

        ' "ERRtype" is the text MaXMinAverage_firstData writes for the error reading, so the
        ' device check gets one retry.
        If Me.Lab1000.Text = "ERRtype" Then
            CheckDevice()
        End If

        txtTherUpper.Text = My.Settings.TherUpper
        txtTherLower.Text = My.Settings.TherLower
        txtEnviUpper.Text = My.Settings.EnviUpper
        txtEnviLower.Text = My.Settings.EnviLower
        txtTWavPath.Text = My.Settings.soundTWavPath
        txtTExePath.Text = My.Settings.exeTPath
        txtEWavPath.Text = My.Settings.soundEWavPath
        txtEExePath.Text = My.Settings.exeEPath
        If My.Settings.TSoundAlarm Then
            chkTASound.Checked = True
        End If
        If My.Settings.TExeAlarm Then
            chkTAExe.Checked = True
        End If
        If My.Settings.ESoundAlarm Then
            chkEASound.Checked = True
        End If
        If My.Settings.EExeAlarm Then
            chkEAExe.Checked = True
        End If
        ' 修正数据信息
        TB_couple.Text = My.Settings.errorT1000
        TB_err.Text = My.Settings.ErrorRepair

        txtTherOffset.Text = My.Settings.ThermometerOffset
        txtTherGain.Text = My.Settings.ThermometerGain
        txtEnviOffset.Text = My.Settings.EnvironmentOffset
        txtEnviGain.Text = My.Settings.EnvironmentGain

        ' 设置保存目录
        If My.Settings.RecordFile = True Then
            rabRecordFile.Checked = True
            rabRecordStop.Checked = False
        Else
            rabRecordFile.Checked = False
            rabRecordStop.Checked = True
        End If
        txtSaveDir.Text = My.Settings.SaveDir
        txtOpenDir.Text = My.Settings.SaveDir

        NUD_read.Value = My.Settings.ReadingInterval
        nudRecord.Value = My.Settings.RecordingInterval
        ' The numeric boxes hold seconds and timers take milliseconds, so a reading interval of 5
        ' becomes 5000.
        Timer_sensor.Interval = NUD_read.Value * 1000
        TimerLogData.Interval = nudRecord.Value * 1000
        ' Seven slots, index 0 to 6. If the setting splits into more than seven parts, the copy
        ' loop goes out of range and the Catch clears every mail field.
        Dim emailSetup(6) As String


        nudEmail.Value = My.Settings.SendMailTick
        ' The mail interval is in minutes, so 5 becomes 5 × 60 × 1000 = 300000 ms.
        timer_Email.Interval = nudEmail.Value * 60 * 1000

        If My.Settings.SendEmailType = 0 Then
            rabSendserial.Checked = True
        Else
            rabSendAlarm.Checked = True
        End If

        Dim part() As String

        ' The saved mail setup is one string whose fields are separated by "^", in the order host,
        ' address, name, password, recipient, prefix. With fewer fields, the unused slots stay
        ' Nothing.
        part = My.Settings.EmailSetting.Split("^")
        Dim i As Integer
        Try
            For i = 0 To part.Length - 1
                emailSetup(i) = part(i)
            Next


            TBhost.Text = emailSetup(0)
            TBemail.Text = emailSetup(1)
            TBname.Text = emailSetup(2)
            TBpassword.Text = emailSetup(3)
            TBreceiveEmail.Text = emailSetup(4)
            txtprefix.Text = emailSetup(5)
        Catch ex As Exception
            TBhost.Text = ""
            TBemail.Text = ""
            TBname.Text = ""
            TBpassword.Text = ""
            TBreceiveEmail.Text = ""
            txtprefix.Text = ""
        End Try

        If My.Settings.Temp_UnitCF = 0 Then
            rabUnitC.Checked = True
            rabUnitF.Checked = False
        Else
            rabUnitC.Checked = False
            rabUnitF.Checked = True
        End If

        ' Starting with the program overrides the saved mail and record choices and turns on
        ' automatic logging, mail sending and file recording.
        If My.Settings.RunStartUp Then


            rabLogAuto.Checked = True
            rabEmailSend.Checked = True
            rabRecordFile.Checked = True
        Else
            rabLogManual.Checked = True

            If My.Settings.EmailRun Then
                rabEmailSend.Checked = True
            Else
                rabEmailStop.Checked = True
            End If

        End If

        ' This is set only after every control has been filled from settings.
        isFormLoadOver = True
    End Sub
    Public Sub INTTeechart()

        With TChart1
            .Legend.Visible = True
        End With
    End Sub
    '显示最大值 最小值,平均值
    Public Sub MaXMinAverage_firstData()

        ' The first reading seeds max, min and average, so later readings have a starting point to
        ' compare against.
        maxTEMP = Temp_Buffer
        minTEMP = Temp_Buffer
        avtemp = Temp_Buffer
        Lab_max.Text = indexHtValue(htShowText, "Max") & Format(maxTEMP, "0.00")
        Lab_min.Text = indexHtValue(htShowText, "Min") & Format(minTEMP, "0.00")
        Lab_AV.Text = indexHtValue(htShowText, "Avg") & Format(avtemp, "0.00")


        max1000 = temp1000
        min1000 = temp1000
        av1000 = temp1000
        ' The device's raw error value is a thermocouple error, and no numbers are shown for it.
        If rawTemp = 1023.75 Then
            Lab1000.Text = "ERRtype"
            Lab1000.BackColor = Color.Brown
            Lab1000max.Text = indexHtValue(htShowText, "Max")
            Lab1000min.Text = indexHtValue(htShowText, "Min")
            Lab1000ave.Text = indexHtValue(htShowText, "Avg")
        Else


            Lab1000min.Text = indexHtValue(htShowText, "Min") & Format(min1000, "0.00")
            Lab1000max.Text = indexHtValue(htShowText, "Max") & Format(max1000, "0.00")
            Lab1000ave.Text = indexHtValue(htShowText, "Avg") & Format(av1000, "0.00")
        End If

    End Sub

    Private Sub BtnToTray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The window is only hidden, not closed, so the sensor stays open and the tray icon
        ' remains the way back.
        Me.Hide()
        NotifyIcon1.Visible = True
        NotifyIcon1.Text = "templogger.example"

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click


        ' Close raises FormClosing, which releases the sensor.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every way of closing the window releases the device.
    ''' </summary>
    Private Sub main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        PublicSPContorl.FreeSensor()
    End Sub

    Private Sub MenuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Show()
    End Sub

    Private Sub MenuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Public Sub Delay(ByVal x As Integer)
        Dim y As Double
        For x = 0 To 90


            y = y

        Next

    End Sub

    ''' <summary>
    ''' Reads the string from the left. Each character is taken as a digit and weighted by 2 raised
    ''' to the number of characters after it. For example, "101" gives 1×4 + 0×2 + 1×1 = 5. An empty
    ''' string counts as "0", and a character CInt cannot convert jumps to the handler, which
    ''' returns -1.
    ''' </summary>
    Public Function Bin2Dec(ByVal strBin As String) As Double
        On Error GoTo ErrHandler
        Dim i, n As Double
        If strBin = "" Then
            strBin = "0"
        End If
        n = Len(strBin)
        For i = 1 To n
            Bin2Dec = Bin2Dec + CInt(Strings.Left(strBin, 1)) * 2 ^ (Len(strBin) - 1)
            strBin = Strings.Right(strBin, Len(strBin) - 1)
        Next
        Exit Function
ErrHandler:
        Bin2Dec = -1
    End Function

    ''' <summary>
    ''' Builds the binary digits by repeated mod 2 and halving, prepending each remainder, then pads
    ''' the result to eight characters. For example, 5 gives "101" and then "00000101", and 0 gives
    ''' "00000000". Any value above 255 returns "-1".
    ''' </summary>
    Public Function Dec2Bin(ByVal bDec As Double) As String
        On Error GoTo ErrHandler
        If bDec > 255 Then
            Dec2Bin = "-1"
            Exit Function
        End If
        Dec2Bin = ""
        Do While bDec > 0
            Dec2Bin = CStr(bDec Mod 2) & Dec2Bin
            bDec = Fix(bDec / 2)
        Loop
        If Len(Dec2Bin) < 9 Then
            Do While Len(Dec2Bin) < 8
                Dec2Bin = "0" & Dec2Bin
            Loop
        End If
        Exit Function
ErrHandler:
        Dec2Bin = "0"
    End Function

    ''' <summary>
    ''' Always returns two uppercase hex characters, zero-padded below 16. For example, 10 gives
    ''' "0A" and 200 gives "C8".
    ''' </summary>
    Public Function Hex2bit(ByVal var As Byte) As String
        Dim str As String
        If var < 16 Then
            str = "0" & Hex(var)
        Else
            str = Hex(var)
        End If
        Return str
    End Function

End Class
