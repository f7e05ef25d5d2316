Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, through its own Main, on a thread of its own, and runs each test's
''' steps on that thread, where My.Forms holds the program's windows.
''' </summary>
Public Module App
    Public ReadOnly Home As String = Environment.GetEnvironmentVariable("HOME")
    Private ReadOnly mainWindow As New Lazy(Of Form)(AddressOf Start)

    Public ReadOnly Documents As String = Path.Combine(Home, "Windows_Media_Player_Plus")

    Private Function Start() As Form
        If Not Home.EndsWith("WindowsMediaPlayerPlus.Tests") Then Throw New InvalidOperationException("HOME must be the tests' own (test.runsettings)")
        If Directory.Exists(Home) Then Directory.Delete(Home, True)
        Directory.CreateDirectory(Home)
        Dim program As New Thread(Sub() Player.MyApplication.Main(New String() {}))
        program.SetApartmentState(ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        Dim deadline = Date.Now.AddSeconds(60)
        While Date.Now < deadline
            Thread.Sleep(50)
            Dim shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible)
            If shown IsNot Nothing Then Return shown
        End While
        Throw New TimeoutException("the main window didn't show (is the program already running?)")
    End Function

    ''' <summary>An empty media file of the given name.</summary>
    Public Function MediaFile(ByVal name As String) As String
        Dim file = Path.Combine(Home, "Music", name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, "")
        Return file
    End Function

    ''' <summary>The main window's queue holds these titles and files, and the player has the first.</summary>
    Public Sub AssertQueue(ByVal titles As String(), ByVal files As String())
        Dim main = Player.Forms.Form1
        Assert.Equal(titles, main.ListBox1.Items.Cast(Of String))
        Assert.Equal(files, main.Listbox3.Items.Cast(Of String))
        Assert.Equal(files(0), main.AxWindowsMediaPlayer1.URL)
    End Sub

    Public Sub OnUi(ByVal steps As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        mainWindow.Value.Invoke(Sub()
                                    Try
                                        steps()
                                    Catch ex As Exception
                                        failure = ExceptionDispatchInfo.Capture(ex)
                                    End Try
                                End Sub)
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Runs steps while answer handles the modal window that they open; returns that window, or
    ''' Nothing when none opened. Call it on the program's thread.
    ''' </summary>
    Public Function WithDialog(ByVal steps As Action, ByVal answer As Action(Of Form)) As Form
        Dim dialog As Form = Nothing
        Dim watch As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler watch.Tick, Sub()
                                   dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If dialog IsNot Nothing Then
                                       watch.Stop()
                                       answer(dialog)
                                   End If
                               End Sub
        watch.Start()
        steps()
        watch.Dispose()
        Return dialog
    End Function

    Public Sub ClickButton(ByVal dialog As Form, ByVal text As String)
        Dim found = AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text)
        found.PerformClick()
    End Sub

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>The text of a message box, which Mono's MessageBox keeps in a field of its own.</summary>
    Public Function Message(ByVal box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
    End Function

    ''' <summary>Raises a control's event as a user's action would, through its protected On method.</summary>
    Public Sub Raise(ByVal target As Control, ByVal onMethod As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub
End Module

Public Module Explorer
    ''' <summary>
    ''' Runs steps with an explorer.exe first on PATH that writes down its arguments, one a line,
    ''' and returns them.
    ''' </summary>
    Public Function ExplorerArguments(ByVal steps As Action) As String()
        Dim folder = Path.Combine(Home, "bin")
        Dim said = Path.Combine(folder, "said.txt")
        Directory.CreateDirectory(folder)
        File.Delete(said)
        File.WriteAllText(Path.Combine(folder, "explorer.exe"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > """ & said & ".part"" && mv """ & said & ".part"" """ & said & """" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(folder, "explorer.exe")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        steps()
        Dim deadline = Date.Now.AddSeconds(10)
        While Not File.Exists(said) AndAlso Date.Now < deadline
            Threading.Thread.Sleep(50)
        End While
        Return File.ReadAllLines(said)
    End Function
End Module
