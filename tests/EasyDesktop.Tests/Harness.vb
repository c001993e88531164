Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread with a message loop, the way the program runs
''' them, and answers the modal windows (Dialog1, message boxes) that a test expects.
''' </summary>
Public Module Harness
    Private ui As Control
    Private answers As New Queue(Of Func(Of Form, Boolean))
    Private seen As New HashSet(Of Form)
    Private unexpected As New Dictionary(Of Form, DateTime)
    Public ReadOnly DataRoot As String = IO.Path.Combine(IO.Path.GetTempPath(), "ed-tests-" & Process.GetCurrentProcess().Id)

    Private Sub StartUiThread()
        If ui IsNot Nothing Then Return
        ' Environment.GetFolderPath(ApplicationData) follows XDG_CONFIG_HOME under Mono.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", DataRoot)
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                ui = New Control()
                                ui.CreateControl()
                                Dim h = ui.Handle
                                Dim watch As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                AddHandler watch.Tick, AddressOf AnswerModal
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>The folder the program keeps its data in.</summary>
    Public ReadOnly Property DataPath As String
        Get
            Return IO.Path.Combine(DataRoot, "EasyDesktop")
        End Get
    End Property

    ''' <summary>Runs code on the UI thread and waits for it.</summary>
    Public Sub OnUi(ByVal action As Action)
        StartUiThread()
        Dim failure As Exception = Nothing
        ui.Invoke(Sub()
                      Try
                          action()
                      Catch ex As Exception
                          failure = ex
                      End Try
                  End Sub)
        If failure IsNot Nothing Then Throw New Exception("UI action failed", failure)
    End Sub

    Public Function OnUi(Of T)(ByVal f As Func(Of T)) As T
        Dim result As T
        OnUi(Sub() result = f())
        Return result
    End Function

    ''' <summary>The program's main form: the default instance of the UI thread.</summary>
    Public ReadOnly Property MainForm As Form1
        Get
            Return Global.EasyDesktop.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>
    ''' Queues an answer for the next modal window that opens: the function gets the window and
    ''' closes it.
    ''' </summary>
    Public Sub Expect(ByVal answer As Func(Of Form, Boolean))
        SyncLock answers
            answers.Enqueue(answer)
        End SyncLock
    End Sub

    ''' <summary>Answers the next Dialog1 with the given text, or Cancel when text is Nothing.</summary>
    Public Sub ExpectDialog1(ByVal text As String, Optional ByVal seen As List(Of String) = Nothing)
        Expect(Function(f)
                   Dim d = TryCast(f, Dialog1)
                   If d Is Nothing Then Return False
                   If seen IsNot Nothing Then seen.Add(d.Text & "|" & d.Label1.Text & "|" & d.TextBox1.UseSystemPasswordChar)
                   If text Is Nothing Then
                       d.Cancel_Button.PerformClick()
                   Else
                       d.TextBox1.Text = text
                       d.OK_Button.PerformClick()
                   End If
                   Return True
               End Function)
    End Sub

    ''' <summary>Answers the next message box with the given result and records its text.</summary>
    Public Sub ExpectMessage(ByVal result As DialogResult, Optional ByVal texts As List(Of String) = Nothing)
        Expect(Function(f)
                   If TypeOf f Is Dialog1 Then Return False
                   ' Mono's message box keeps its text in a private field.
                   Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   If texts IsNot Nothing Then texts.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                   f.DialogResult = result
                   Return True
               End Function)
    End Sub

    Public Function PendingAnswers() As Integer
        SyncLock answers
            Return answers.Count
        End SyncLock
    End Function

    Private Sub AnswerModal(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse seen.Contains(f) OrElse Not f.Visible Then Continue For
            Dim answer As Func(Of Form, Boolean) = Nothing
            SyncLock answers
                If answers.Count > 0 Then answer = answers.Peek()
            End SyncLock
            If answer Is Nothing Then
                ' A window no test expected is cancelled after 10 seconds, so no test waits forever.
                If Not unexpected.ContainsKey(f) Then unexpected(f) = DateTime.Now
                If DateTime.Now - unexpected(f) > TimeSpan.FromSeconds(10) Then f.DialogResult = DialogResult.Cancel
                Continue For
            End If
            If answer(f) Then
                seen.Add(f)
                SyncLock answers
                    answers.Dequeue()
                End SyncLock
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the data files (name, INI text) into a fresh data folder and starts the program,
    ''' as a user would after setting them up. Returns the main form once loaded.
    ''' </summary>
    Public Function StartProgram(ByVal ParamArray files() As String) As Form1
        StopProgram()
        SyncLock answers
            answers.Clear()
        End SyncLock
        If IO.Directory.Exists(DataPath) Then IO.Directory.Delete(DataPath, True)
        IO.Directory.CreateDirectory(DataPath)
        For i As Integer = 0 To files.Length - 2 Step 2
            IO.File.WriteAllText(IO.Path.Combine(DataPath, files(i)), files(i + 1))
        Next
        Return Restart()
    End Function

    ''' <summary>Closes the program and starts it again on the data it left.</summary>
    Public Function Restart() As Form1
        StopProgram()
        OnUi(Sub()
                 Dim f = MainForm
                 f.Show()
                 Application.DoEvents()
             End Sub)
        Return OnUi(Function() MainForm)
    End Function

    Public Sub StopProgram()
        OnUi(Sub()
                 Global.EasyDesktop.Module1.preventexitnow = 0
                 Global.EasyDesktop.Module1.locked = 0
                 Global.EasyDesktop.Module1.kiosk = 0
                 Global.EasyDesktop.Module1.doublelaunch = 0
                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                     f.Close()
                     f.Dispose()
                 Next
                 Global.EasyDesktop.My.MyProject.Forms.Form1 = Nothing
             End Sub)
    End Sub

    ''' <summary>Lets the UI thread run its queued messages and timers for a while.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 200)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            OnUi(Sub() Application.DoEvents())
            Thread.Sleep(20)
        Loop While DateTime.Now < until
    End Sub

    ''' <summary>Reads one value of an INI data file the way the program reads it.</summary>
    Public Function ReadIni(ByVal file As String, ByVal section As String, ByVal key As String) As String
        Dim buffer As String = Space(1024)
        Dim length As Integer = Global.NativeStandIns.Kernel32StandIns.GetPrivateProfileString(section, key, "", buffer, 1024, IO.Path.Combine(DataPath, file))
        Return Left(buffer, length)
    End Function

    ''' <summary>A tile's section of a page file.</summary>
    Public Function Tile(ByVal number As Integer, ByVal ParamArray keyvalues() As String) As String
        Dim s As String = "[" & number & "]" & vbCrLf
        For i As Integer = 0 To keyvalues.Length - 2 Step 2
            s &= keyvalues(i) & "=" & keyvalues(i + 1) & vbCrLf
        Next
        Return s
    End Function
End Module

''' <summary>Every test class that starts the program shares the one UI thread, one at a time.</summary>
<CollectionDefinition("program", DisableParallelization:=True)>
Public Class ProgramCollection
End Class
