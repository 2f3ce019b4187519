'------------------------------------------------------------------------------
' My.Settings of DLH1000: user-scoped, saved by My.Settings.Save() and on exit.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property firstRunProgramer() As Boolean
            Get
                Return CType(Me("firstRunProgramer"),Boolean)
            End Get
            Set
                Me("firstRunProgramer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TSoundAlarm() As Boolean
            Get
                Return CType(Me("TSoundAlarm"),Boolean)
            End Get
            Set
                Me("TSoundAlarm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TExeAlarm() As Boolean
            Get
                Return CType(Me("TExeAlarm"),Boolean)
            End Get
            Set
                Me("TExeAlarm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ESoundAlarm() As Boolean
            Get
                Return CType(Me("ESoundAlarm"),Boolean)
            End Get
            Set
                Me("ESoundAlarm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EExeAlarm() As Boolean
            Get
                Return CType(Me("EExeAlarm"),Boolean)
            End Get
            Set
                Me("EExeAlarm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property RecordFile() As Boolean
            Get
                Return CType(Me("RecordFile"),Boolean)
            End Get
            Set
                Me("RecordFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property RunStartUp() As Boolean
            Get
                Return CType(Me("RunStartUp"),Boolean)
            End Get
            Set
                Me("RunStartUp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EmailRun() As Boolean
            Get
                Return CType(Me("EmailRun"),Boolean)
            End Get
            Set
                Me("EmailRun") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Lab1000() As Boolean
            Get
                Return CType(Me("Lab1000"),Boolean)
            End Get
            Set
                Me("Lab1000") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Language() As Integer
            Get
                Return CType(Me("Language"),Integer)
            End Get
            Set
                Me("Language") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RecordSavedat() As Integer
            Get
                Return CType(Me("RecordSavedat"),Integer)
            End Get
            Set
                Me("RecordSavedat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ReadingInterval() As Integer
            Get
                Return CType(Me("ReadingInterval"),Integer)
            End Get
            Set
                Me("ReadingInterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property RecordingInterval() As Integer
            Get
                Return CType(Me("RecordingInterval"),Integer)
            End Get
            Set
                Me("RecordingInterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property SendMailTick() As Integer
            Get
                Return CType(Me("SendMailTick"),Integer)
            End Get
            Set
                Me("SendMailTick") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property SendEmailType() As Integer
            Get
                Return CType(Me("SendEmailType"),Integer)
            End Get
            Set
                Me("SendEmailType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Temp_UnitCF() As Integer
            Get
                Return CType(Me("Temp_UnitCF"),Integer)
            End Get
            Set
                Me("Temp_UnitCF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property TherUpper() As Double
            Get
                Return CType(Me("TherUpper"),Double)
            End Get
            Set
                Me("TherUpper") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TherLower() As Double
            Get
                Return CType(Me("TherLower"),Double)
            End Get
            Set
                Me("TherLower") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
        Public Property EnviUpper() As Double
            Get
                Return CType(Me("EnviUpper"),Double)
            End Get
            Set
                Me("EnviUpper") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EnviLower() As Double
            Get
                Return CType(Me("EnviLower"),Double)
            End Get
            Set
                Me("EnviLower") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property errorT1000() As Double
            Get
                Return CType(Me("errorT1000"),Double)
            End Get
            Set
                Me("errorT1000") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ErrorRepair() As Double
            Get
                Return CType(Me("ErrorRepair"),Double)
            End Get
            Set
                Me("ErrorRepair") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ThermometerOffset() As Double
            Get
                Return CType(Me("ThermometerOffset"),Double)
            End Get
            Set
                Me("ThermometerOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ThermometerGain() As Double
            Get
                Return CType(Me("ThermometerGain"),Double)
            End Get
            Set
                Me("ThermometerGain") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EnvironmentOffset() As Double
            Get
                Return CType(Me("EnvironmentOffset"),Double)
            End Get
            Set
                Me("EnvironmentOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property EnvironmentGain() As Double
            Get
                Return CType(Me("EnvironmentGain"),Double)
            End Get
            Set
                Me("EnvironmentGain") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property Tos() As Double
            Get
                Return CType(Me("Tos"),Double)
            End Get
            Set
                Me("Tos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("75")>  _
        Public Property Thyst() As Double
            Get
                Return CType(Me("Thyst"),Double)
            End Get
            Set
                Me("Thyst") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("C:\DLH1000")>  _
        Public Property SaveDir() As String
            Get
                Return CType(Me("SaveDir"),String)
            End Get
            Set
                Me("SaveDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property soundTWavPath() As String
            Get
                Return CType(Me("soundTWavPath"),String)
            End Get
            Set
                Me("soundTWavPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property exeTPath() As String
            Get
                Return CType(Me("exeTPath"),String)
            End Get
            Set
                Me("exeTPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property soundEWavPath() As String
            Get
                Return CType(Me("soundEWavPath"),String)
            End Get
            Set
                Me("soundEWavPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property exeEPath() As String
            Get
                Return CType(Me("exeEPath"),String)
            End Get
            Set
                Me("exeEPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EmailSetting() As String
            Get
                Return CType(Me("EmailSetting"),String)
            End Get
            Set
                Me("EmailSetting") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DLH1000.My.MySettings
            Get
                Return Global.DLH1000.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
