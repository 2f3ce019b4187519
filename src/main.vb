' Partial form class holding the form's designer-created control fields and its runtime state. The
' constructor builds the controls, and Dispose releases the component container before the base
' form cleans up. The Shared fields are one copy for every instance and can be read without a form
' reference. The other fields are per-form flags, counters and numeric values that start at their
' declared or default values.
Imports System.IO.Ports
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates the controls and assigns the WithEvents fields, which stay
    ''' Nothing until it runs, so any code touching them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose, not during finalization, so managed
        ' components are released just then; components stays Nothing when no designer component
        ' needed a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base form still releases its handle and child controls even
        ' when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches Handles-bound
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents labSendRatio As System.Windows.Forms.Label
    Friend WithEvents gbSendConition As System.Windows.Forms.GroupBox
    Friend WithEvents rabSendAlarm As System.Windows.Forms.RadioButton
    Friend WithEvents rabSendserial As System.Windows.Forms.RadioButton
    Friend WithEvents gbSendMailC As System.Windows.Forms.GroupBox
    Friend WithEvents lblSendMailPass As System.Windows.Forms.Label
    Friend WithEvents lblSendMail As System.Windows.Forms.Label
    Friend WithEvents lblMailSendEmail As System.Windows.Forms.Label
    Friend WithEvents lblMailHost As System.Windows.Forms.Label
    Friend WithEvents TBpassword As System.Windows.Forms.TextBox
    Friend WithEvents TBname As System.Windows.Forms.TextBox
    Friend WithEvents TBemail As System.Windows.Forms.TextBox
    Friend WithEvents TBhost As System.Windows.Forms.TextBox
    Friend WithEvents gbReciveMail As System.Windows.Forms.GroupBox
    Friend WithEvents TBreceiveEmail As System.Windows.Forms.TextBox
    Friend WithEvents gbSendMailInterval As System.Windows.Forms.GroupBox
    Friend WithEvents nudEmail As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbMailState As System.Windows.Forms.GroupBox
    Friend WithEvents rabEmailStop As System.Windows.Forms.RadioButton
    Friend WithEvents rabEmailSend As System.Windows.Forms.RadioButton
    Friend WithEvents txtEExePath As System.Windows.Forms.TextBox
    Friend WithEvents txtEWavPath As System.Windows.Forms.TextBox
    Friend WithEvents chkEAExe As System.Windows.Forms.CheckBox
    Friend WithEvents chkEASound As System.Windows.Forms.CheckBox
    Friend WithEvents txtTExePath As System.Windows.Forms.TextBox
    Friend WithEvents txtTWavPath As System.Windows.Forms.TextBox
    Friend WithEvents chkTAExe As System.Windows.Forms.CheckBox
    Friend WithEvents chkTASound As System.Windows.Forms.CheckBox
    Friend WithEvents btnEExeBro As System.Windows.Forms.Button
    Friend WithEvents btnEWavBro As System.Windows.Forms.Button
    Friend WithEvents btnTExeBro As System.Windows.Forms.Button
    Friend WithEvents btnTWavBro As System.Windows.Forms.Button
    Friend WithEvents lblEExePath As System.Windows.Forms.Label
    Friend WithEvents lblEWavPath As System.Windows.Forms.Label
    Friend WithEvents lblTExePath As System.Windows.Forms.Label
    Friend WithEvents lblTWavPath As System.Windows.Forms.Label
    Friend WithEvents btnSaveDir As System.Windows.Forms.Button
    Friend WithEvents lblSavePath As System.Windows.Forms.Label
    Friend WithEvents txtSaveDir As System.Windows.Forms.TextBox
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents timer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Temp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents note As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Shared fields have one copy across all instances of main and keep their values after a form
    ''' closes.
    ''' </summary>
    Public Shared Temp_Buffer As Object
    Public Shared zhongEng As String
    Public Shared Obj As Byte
    Dim isFormLoadOver As Boolean = False
    Public Shared ListNo As Long
    Dim firstRead As Boolean = True
    Dim lastTemp As Double
    Dim lastEnvir As Double
    Dim rawTemp As Double
    Dim timeCount As Integer = 0
    Dim SendMailFailedForColor As Boolean = True
    ''' <summary>
    ''' All four default to 0 until code assigns them.
    ''' </summary>
    Dim therUpper, therLower, enviUpper, enviLower As Double
    Public Shared MaxMin As Byte
    Public ListCurve As Long = 0
    ''' <summary>
    ''' With no As clause, this field is typed Object and holds a boxed Boolean, so its uses are
    ''' late-bound.
    ''' </summary>
    Dim writeFileflag = True
    Public Shared CHic As String
    Public RecordTimeInterval As Integer = 0
    Dim recorTimeCount As Integer = 0
    Private firstValueShown As Boolean = False
    Private firstData As Boolean = False
    Private firstThreadRead As Boolean = True
    Private threadFlag As Boolean = True
    ''' <summary>
    ''' Non-generic table whose keys and values are Object, so readers must cast what they get back.
    ''' </summary>
    Private htShowText As New Hashtable
    Public openPortName As Integer

End Class
