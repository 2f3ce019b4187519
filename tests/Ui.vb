' Helpers that run DLH1000's windows the way a user does: fresh settings, the device stand-in's
' variables, a message pump, and a hand for the modal dialogs the program opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui

    Public ReadOnly Property Settings As DLH1000.My.MySettings
        Get
            Return DLH1000.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Default settings in English with the first run behind; reading and recording every second,
    ''' saving to a new folder; the device stand-in on COM3 reading the given lines.
    ''' </summary>
    Public Function Fresh(ParamArray readings() As String) As String
        Settings.Reset()
        Settings.firstRunProgramer = False
        Settings.ReadingInterval = 1
        Settings.RecordingInterval = 1
        Dim dir As String = Path.Combine(Path.GetTempPath(), "dlh1000-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Settings.SaveDir = dir
        Settings.Save()
        DLH1000.LanguageSwitch.WriteDefaultLanguage("English")
        For Each name As String In {"TH1000_PORT", "TH1000_ID", "TH1000_ERR"}
            Environment.SetEnvironmentVariable(name, Nothing)
        Next
        Dim data As String = Path.Combine(dir, "readings.txt")
        File.WriteAllLines(data, If(readings.Length = 0, {"25.5 20.25"}, readings))
        Environment.SetEnvironmentVariable("TH1000_DATA", data)
        Return dir
    End Function

    ''' <summary>Pumps the window messages until the condition holds or the time is up.</summary>
    Public Function Until(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim stopAt As Date = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(20)
        Loop While Now < stopAt
        Return condition()
    End Function

    ''' <summary>Opens a main window as the program does and lets its Load run.</summary>
    Public Function OpenMain() As DLH1000.main
        Dim f As New DLH1000.main
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Answers every modal dialog the program opens while it is in force (message boxes, file
    ''' dialogs, the first-run language choice) with the given action, and keeps their texts.
    ''' </summary>
    Public Class Dialogs
        Implements IDisposable
        Private ReadOnly tick As New Timer With {.Interval = 50}
        Public ReadOnly Seen As New List(Of String)

        Public Sub New(Optional ByVal answer As Action(Of Form) = Nothing)
            AddHandler tick.Tick, Sub()
                                      For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          If f.Modal AndAlso f.Visible Then
                                              tick.Stop()
                                              Seen.Add(f.GetType().Name & ":" & String.Join("|", AllControls(f).Select(Function(c) c.Text)))
                                              If answer Is Nothing Then f.Close() Else answer(f)
                                              tick.Start()
                                          End If
                                      Next
                                  End Sub
            tick.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            tick.Dispose()
        End Sub
    End Class

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Types a path into an open file dialog and presses its Open button.</summary>
    Public Sub ChooseFile(ByVal dialog As Form, ByVal fileName As String)
        AllControls(dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
        AllControls(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub
End Module
