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
    ''' No window left open; default settings in English with the first run behind; reading and
    ''' recording every second, saving to a new folder (under the home folder, where Mono's folder
    ''' dialog finds it); the device stand-in on COM3 reading the given lines.
    ''' </summary>
    Public Function Fresh(ParamArray readings() As String) As String
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        Defaults()
        DLH1000.main.TotalSend_ok = 0
        DLH1000.main.Totalsend_err = 0
        Settings.firstRunProgramer = False
        Settings.ReadingInterval = 1
        Settings.RecordingInterval = 1
        Dim home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' Mono's file dialog opens on the desktop folder and stops on a warning where it is missing.
        Directory.CreateDirectory(Path.Combine(home, "Desktop"))
        Dim root As String = Path.Combine(home, "dlh1000-tests")
        If Directory.Exists(root) Then Directory.Delete(root, True)
        Dim dir As String = Directory.CreateDirectory(Path.Combine(root, Guid.NewGuid().ToString("N"))).FullName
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

    ''' <summary>Settings back at their defaults: Mono's Settings.Reset() only reloads the saved ones, so their file goes.</summary>
    Public Sub Defaults()
        Dim local As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        For Each saved As String In Directory.GetDirectories(local, "DLH1000.Tests_*", SearchOption.AllDirectories)
            Directory.Delete(saved, True)
        Next
        Settings.Reload()
    End Sub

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
    ''' While in force, answers the modal dialog the program opens (file dialogs, the
    ''' first-run language choice) with the given action, closes message boxes, and keeps the
    ''' texts of each. The action runs after the tick, so that the tick can close a message box
    ''' the action opens, and again while its dialog stays open.
    ''' </summary>
    Public Class Dialogs
        Implements IDisposable
        Private ReadOnly tick As New Timer With {.Interval = 50}
        Public ReadOnly Seen As New List(Of String)
        Private ReadOnly answered As New HashSet(Of Form)
        Private answering As Boolean

        Public Sub New(Optional ByVal answer As Action(Of Form) = Nothing)
            AddHandler tick.Tick, Sub()
                                      Dim open As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal AndAlso o.Visible).ToList()
                                      For Each f As Form In open
                                          If answered.Add(f) Then Seen.Add(f.GetType().Name & ":" & String.Join("|", AllControls(f).Select(Function(c) c.Text)))
                                      Next
                                      Dim box As Form = open.FirstOrDefault(Function(o) answer Is Nothing OrElse o.GetType().Name = "MessageBoxForm")
                                      If box IsNot Nothing Then
                                          box.Close()
                                      ElseIf open.Count > 0 AndAlso Not answering Then
                                          answering = True
                                          open.Last().BeginInvoke(Sub()
                                                                      answer(open.Last())
                                                                      answering = False
                                                                  End Sub)
                                      End If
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
        Press(dialog, "Open")
    End Sub

    ''' <summary>Picks a subfolder of the preset folder in an open folder dialog and presses OK.</summary>
    Public Sub ChooseSubfolder(ByVal dialog As Form, ByVal name As String)
        Dim tree As TreeView = AllControls(dialog).OfType(Of TreeView).Single()
        tree.SelectedNode.Expand()
        tree.SelectedNode = tree.SelectedNode.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = name)
        Press(dialog, "OK")
    End Sub

    Private Sub Press(ByVal dialog As Form, ByVal text As String)
        AllControls(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub
End Module
