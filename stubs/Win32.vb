' Stand-in for the Windows DLLs kernel32, user32 and shell32: INI files, this program's own windows, keys, cursor, screen metrics and the "properties" verb.
Option Strict Off
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO
Imports System.Text

Namespace NativeStandIns

    ' kernel32: GetPrivateProfileString / WritePrivateProfileString on real INI files.
    Public Module Kernel32StandIns

        Private Class IniFile
            Public Lines As New List(Of String)
            Public Stamp As Date
            Public Size As Long
            Public Index As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        End Class

        Private ReadOnly cache As New Dictionary(Of String, IniFile)(StringComparer.Ordinal)
        Private ReadOnly gate As New Object

        Private Function LocalPath(ByVal fileName As String) As String
            If Path.DirectorySeparatorChar <> "\"c Then fileName = fileName.Replace("\"c, Path.DirectorySeparatorChar)
            Return Path.GetFullPath(fileName)
        End Function

        Private Function SectionOf(ByVal line As String) As String
            Dim t As String = line.Trim()
            If t.StartsWith("[") AndAlso t.Contains("]") Then Return t.Substring(1, t.IndexOf("]"c) - 1).Trim()
            Return Nothing
        End Function

        Private Function KeyOf(ByVal line As String) As String
            Dim t As String = line.TrimStart()
            If t.StartsWith(";") OrElse t.StartsWith("[") Then Return Nothing
            Dim eq As Integer = t.IndexOf("="c)
            If eq < 0 Then Return Nothing
            Return t.Substring(0, eq).Trim()
        End Function

        Private Sub Reindex(ByVal ini As IniFile)
            ini.Index.Clear()
            Dim keys As Dictionary(Of String, String) = Nothing
            For Each line As String In ini.Lines
                Dim s As String = SectionOf(line)
                If s IsNot Nothing Then
                    If Not ini.Index.TryGetValue(s, keys) Then
                        keys = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                        ini.Index(s) = keys
                    Else
                        keys = Nothing ' a repeated section: the first one wins
                    End If
                    Continue For
                End If
                Dim k As String = KeyOf(line)
                If keys IsNot Nothing AndAlso k IsNot Nothing AndAlso Not keys.ContainsKey(k) Then
                    Dim v As String = line.Substring(line.IndexOf("="c) + 1).Trim()
                    If v.Length >= 2 AndAlso (v(0) = """"c OrElse v(0) = "'"c) AndAlso v(v.Length - 1) = v(0) Then v = v.Substring(1, v.Length - 2)
                    keys(k) = v
                End If
            Next
        End Sub

        ' The parsed file, re-read whenever its time stamp or size changed; Nothing when there is no file.
        Private Function Load(ByVal full As String) As IniFile
            Dim fi As New FileInfo(full)
            If Not fi.Exists Then
                cache.Remove(full)
                Return Nothing
            End If
            Dim ini As IniFile = Nothing
            If cache.TryGetValue(full, ini) AndAlso ini.Stamp = fi.LastWriteTimeUtc AndAlso ini.Size = fi.Length Then Return ini
            ini = New IniFile
            ini.Lines.AddRange(File.ReadAllLines(full, Encoding.Default))
            ini.Stamp = fi.LastWriteTimeUtc
            ini.Size = fi.Length
            Reindex(ini)
            cache(full) = ini
            Return ini
        End Function

        Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
            Dim value As String = If(lpDefault, "").TrimEnd(" "c)
            Try
                SyncLock gate
                    Dim ini As IniFile = Load(LocalPath(lpFileName))
                    Dim keys As Dictionary(Of String, String) = Nothing
                    Dim found As String = Nothing
                    ' A Nothing section or key gives the default here, whereas Windows fills the
                    ' buffer with every section name, or every key name of the section, each ended
                    ' by a NUL.
                    If ini IsNot Nothing AndAlso lpApplicationName IsNot Nothing AndAlso lpKeyName IsNot Nothing AndAlso
                       ini.Index.TryGetValue(lpApplicationName.Trim(), keys) AndAlso keys.TryGetValue(lpKeyName.Trim(), found) Then value = found
                End SyncLock
            Catch
            End Try
            If nSize <= 0 Then Return 0
            If value.Length > nSize - 1 Then value = value.Substring(0, nSize - 1)
            ' As the buffer comes back from Windows: the value, a NUL, then what the buffer held after that.
            Dim old As String = If(lpReturnedString, "")
            lpReturnedString = value & ChrW(0) & If(old.Length > value.Length + 1, old.Substring(value.Length + 1), "")
            Return value.Length
        End Function

        ' A Nothing key removes the whole section, a Nothing value removes the key, as Windows does.
        Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
            ' Windows flushes its cached INI data when section, key and value are all Nothing;
            ' here a Nothing section writes nothing and returns 1 whatever the other arguments
            ' are.
            If lpApplicationName Is Nothing Then Return 1
            Try
                SyncLock gate
                    Dim full As String = LocalPath(lpFileName)
                    If Not Directory.Exists(Path.GetDirectoryName(full)) Then Return 0
                    Dim ini As IniFile = Load(full)
                    If ini Is Nothing Then ini = New IniFile
                    Dim lines As List(Of String) = ini.Lines
                    Dim section As String = lpApplicationName.Trim()
                    Dim key As String = If(lpKeyName Is Nothing, Nothing, lpKeyName.Trim())

                    ' Find the first section of that name: its header line and the line after its last entry.
                    Dim head As Integer = -1, tail As Integer = -1
                    For i As Integer = 0 To lines.Count - 1
                        Dim s As String = SectionOf(lines(i))
                        If s IsNot Nothing Then
                            If head >= 0 Then Exit For
                            If String.Equals(s, section, StringComparison.OrdinalIgnoreCase) Then head = i : tail = i + 1
                        ElseIf head >= 0 AndAlso lines(i).Trim().Length > 0 Then
                            tail = i + 1
                        End If
                    Next

                    If key Is Nothing Then
                        If head < 0 Then Return 1
                        Dim upTo As Integer = tail
                        Do While upTo < lines.Count AndAlso SectionOf(lines(upTo)) Is Nothing
                            upTo += 1
                        Loop
                        lines.RemoveRange(head, upTo - head)
                    ElseIf head < 0 Then
                        If lpString Is Nothing Then Return 1
                        lines.Add("[" & section & "]")
                        lines.Add(key & "=" & lpString)
                    Else
                        Dim at As Integer = -1
                        For i As Integer = head + 1 To tail - 1
                            If String.Equals(KeyOf(lines(i)), key, StringComparison.OrdinalIgnoreCase) Then at = i : Exit For
                        Next
                        If lpString Is Nothing Then
                            If at < 0 Then Return 1
                            lines.RemoveAt(at)
                        ElseIf at >= 0 Then
                            lines(at) = key & "=" & lpString
                        Else
                            lines.Insert(tail, key & "=" & lpString)
                        End If
                    End If

                    Dim sb As New StringBuilder
                    For Each line As String In lines
                        sb.Append(line).Append(vbCrLf)
                    Next
                    File.WriteAllBytes(full, Encoding.Default.GetBytes(sb.ToString()))
                    Dim fi As New FileInfo(full)
                    ini.Stamp = fi.LastWriteTimeUtc
                    ini.Size = fi.Length
                    Reindex(ini)
                    cache(full) = ini
                End SyncLock
                Return 1
            Catch
                SyncLock gate
                    cache.Clear()
                End SyncLock
                Return 0
            End Try
        End Function
    End Module

    ' user32: windows (this program's own forms only), keys, cursor and screen metrics.
    Public Module User32StandIns

        Private Function OwnControl(ByVal hwnd As IntPtr) As Control
            If hwnd = IntPtr.Zero Then Return Nothing
            For Each f As Form In Application.OpenForms
                If f.IsHandleCreated AndAlso f.Handle = hwnd Then Return f
            Next
            Return Control.FromHandle(hwnd)
        End Function

        Private Function OwnForm(ByVal hwnd As IntPtr) As Form
            Return TryCast(OwnControl(hwnd), Form)
        End Function

        ' The active form; with no window manager ActiveForm can be Nothing, so fall back to the form
        ' holding the focus, else the top-most (then the last opened) visible form that is not minimized.
        Private Function FrontForm() As Form
            Dim f As Form = Form.ActiveForm
            If f IsNot Nothing Then Return If(f.WindowState = FormWindowState.Minimized, Nothing, f)
            Dim best As Form = Nothing
            For Each g As Form In Application.OpenForms
                If g.IsHandleCreated AndAlso g.Visible AndAlso g.WindowState <> FormWindowState.Minimized Then
                    If g.ContainsFocus Then Return g
                    If best Is Nothing OrElse g.TopMost OrElse Not best.TopMost Then best = g
                End If
            Next
            Return best
        End Function

        Public Function GetActiveWindow() As IntPtr
            Dim f As Form = FrontForm()
            Return If(f Is Nothing, IntPtr.Zero, f.Handle)
        End Function

        ' The active form of this program, or no window when another program's window is in front.
        Public Function GetForegroundWindow() As IntPtr
            Dim f As Form = Form.ActiveForm
            Return If(f Is Nothing OrElse Not f.Visible OrElse f.WindowState = FormWindowState.Minimized, IntPtr.Zero, f.Handle)
        End Function

        Public Function SetForegroundWindow(ByVal hwnd As Integer) As Integer
            Dim f As Form = OwnForm(New IntPtr(hwnd))
            If f Is Nothing OrElse Not f.Visible Then Return 0
            f.BringToFront()
            f.Activate()
            If Not f.ContainsFocus Then f.Focus()
            Return 1
        End Function

        ' 0 hide, 1/9 restore, 2/6/7 minimize, 3 maximize, 4/5/8 show. Returns whether it was visible before.
        Public Function ShowWindow(ByVal hwnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
            Dim f As Form = OwnForm(hwnd)
            If f Is Nothing Then Return False
            Dim was As Boolean = f.Visible
            ' Commands 10, 11 and any other value change nothing here and still return the earlier
            ' visibility, whereas Windows shows the window as the process's start-up information
            ' says for 10 and minimises it for 11.
            Select Case nCmdShow
                Case 0
                    f.Hide()
                Case 1, 9
                    If f.WindowState <> FormWindowState.Normal Then f.WindowState = FormWindowState.Normal
                    f.Show()
                Case 2, 6, 7
                    f.WindowState = FormWindowState.Minimized
                Case 3
                    f.Show()
                    f.WindowState = FormWindowState.Maximized
                Case 4, 5, 8
                    f.Show()
            End Select
            Return was
        End Function

        Public Function IsIconic(ByVal hwnd As IntPtr) As Boolean
            Dim f As Form = OwnForm(hwnd)
            Return f IsNot Nothing AndAlso f.WindowState = FormWindowState.Minimized
        End Function

        ' Walks the program's open forms in Application.OpenForms order: 0 first, 1 last, 2 next, 3 previous.
        Public Function GetWindow(ByVal hwnd As IntPtr, ByVal uCmd As Integer) As IntPtr
            Dim forms As New List(Of Form)
            For Each f As Form In Application.OpenForms
                If f.IsHandleCreated Then forms.Add(f)
            Next
            Dim i As Integer = forms.FindIndex(Function(f) f.Handle = hwnd)
            Dim j As Integer = -1
            ' Commands 4 (owner) and 5 (first child) give no window here, unlike Windows, which
            ' returns the owner or the top child window.
            Select Case uCmd
                Case 0 : j = 0
                Case 1 : j = forms.Count - 1
                Case 2 : If i >= 0 Then j = i + 1
                Case 3 : If i >= 0 Then j = i - 1
            End Select
            If j < 0 OrElse j >= forms.Count Then Return IntPtr.Zero
            Return forms(j).Handle
        End Function

        Public Function IsWindowVisible(ByVal hwnd As IntPtr) As Boolean
            Dim c As Control = OwnControl(hwnd)
            Return c IsNot Nothing AndAlso c.Visible
        End Function

        ' Copies at most cch - 1 characters and a NUL into the buffer; returns how many were copied.
        Public Function GetWindowText(ByVal hwnd As IntPtr, ByRef lpString As String, ByVal cch As Integer) As Integer
            Dim c As Control = OwnControl(hwnd)
            If c Is Nothing OrElse cch <= 0 Then Return 0
            Dim t As String = If(c.Text, "")
            If t.Length > cch - 1 Then t = t.Substring(0, cch - 1)
            Dim old As String = If(lpString, "")
            lpString = t & ChrW(0) & If(old.Length > t.Length + 1, old.Substring(t.Length + 1), "")
            Return t.Length
        End Function

        Public Function GetWindowTextLength(ByVal hwnd As IntPtr) As Integer
            Dim c As Control = OwnControl(hwnd)
            Return If(c Is Nothing, 0, If(c.Text, "").Length)
        End Function

        ' Own windows all belong to the UI thread of this process.
        Public Function GetWindowThreadProcessId(ByVal hwnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
            Dim c As Control = OwnControl(hwnd)
            If c Is Nothing Then Return 0
            lpdwProcessId = Process.GetCurrentProcess().Id
            ' The value is a managed thread id, not the operating-system thread id that Windows
            ' returns, so it only matches other ids from this stub, such as those passed to
            ' AttachThreadInput.
            If c.InvokeRequired Then Return CInt(c.Invoke(New Func(Of Integer)(Function() Threading.Thread.CurrentThread.ManagedThreadId)))
            Return Threading.Thread.CurrentThread.ManagedThreadId
        End Function

        Public Function AttachThreadInput(ByVal idAttach As UInteger, ByVal idAttachTo As UInteger, ByVal fAttach As Boolean) As Boolean
            ' Nothing is attached or detached. The result only compares the two ids, whereas
            ' Windows joins the input states of the two threads and fails for ids of threads that
            ' do not exist.
            Return idAttach <> 0 AndAlso idAttachTo <> 0 AndAlso idAttach <> idAttachTo
        End Function

        ' Shift, Control and Alt from Control.ModifierKeys: &H8000 (a negative Short) while held; any other key 0.
        Public Function GetAsyncKeyState(ByVal vKey As Keys) As Short
            Dim m As Keys = Control.ModifierKeys
            Dim down As Boolean
            Select Case vKey
                ' The left and right variants all read the combined modifier state, so LShiftKey
                ' reads as held while only the right Shift is down, unlike Windows. The low
                ' "pressed since last call" bit is never set.
                Case Keys.ShiftKey, Keys.LShiftKey, Keys.RShiftKey : down = (m And Keys.Shift) = Keys.Shift
                Case Keys.ControlKey, Keys.LControlKey, Keys.RControlKey : down = (m And Keys.Control) = Keys.Control
                Case Keys.Menu, Keys.LMenu, Keys.RMenu : down = (m And Keys.Alt) = Keys.Alt
            End Select
            Return If(down, CShort(-32768), CShort(0))
        End Function

        Public Function GetCursorPos(ByRef lpPoint As Point) As Boolean
            lpPoint = Cursor.Position
            Return True
        End Function

        ' SM_CXSCREEN 0 and SM_CYSCREEN 1; any other index 0.
        Public Function GetSystemMetrics(ByVal nIndex As Integer) As Integer
            Select Case nIndex
                Case 0 : Return Screen.PrimaryScreen.Bounds.Width
                Case 1 : Return Screen.PrimaryScreen.Bounds.Height
            End Select
            Return 0
        End Function

        Private ReadOnly heldkeys As New HashSet(Of Integer)

        ' Synthetic keys belong to the desktop; of them only Win+M (Show desktop) acts here: it minimises this program's forms.
        Public Function keybd_event(ByVal bVk As Integer, ByVal bScan As Integer, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer) As Boolean
            If (dwFlags And 2) <> 0 Then
                heldkeys.Remove(bVk)
            Else
                heldkeys.Add(bVk)
                ' Only &H5B counts as the held Win key, so M pressed with the other Win key (&H5C)
                ' does nothing here, whereas Windows treats both Win keys alike.
                If bVk = Asc("M") AndAlso heldkeys.Contains(&H5B) Then
                    For Each f As Form In Application.OpenForms
                        f.WindowState = FormWindowState.Minimized
                    Next
                End If
            End If
            Return True
        End Function
    End Module

    ' shell32: ShellExecuteEx with the "properties" verb shows a small window of the item's facts.
    Public Module Shell32StandIns

        Public Const PropertiesFormName As String = "FilePropertiesStandIn"

        ' lpExecInfo is the caller's SHELLEXECUTEINFO structure; lpVerb, lpFile and hwnd are read from it.
        Public Function ShellExecuteEx(ByRef lpExecInfo As Object) As Boolean
            Try
                Dim t As Type = lpExecInfo.GetType()
                Dim verb As String = CStr(t.GetField("lpVerb").GetValue(lpExecInfo))
                Dim target As String = CStr(t.GetField("lpFile").GetValue(lpExecInfo))
                Dim owner As IntPtr = CType(t.GetField("hwnd").GetValue(lpExecInfo), IntPtr)
                ' Every verb other than "properties", open included, returns False and starts
                ' nothing, whereas Windows runs the verb. fMask and nShow are never read, so the
                ' SEE_MASK_INVOKEIDLIST flag that Windows needs for this verb is not checked.
                If Not String.Equals(verb, "properties", StringComparison.OrdinalIgnoreCase) OrElse String.IsNullOrEmpty(target) Then Return False
                Dim facts As String = FactsOf(target.Trim().Trim(""""c))
                If facts Is Nothing Then Return False

                Dim f As New Form With {.Name = PropertiesFormName, .Text = ItemName(target) & " Properties",
                    .Size = New Size(460, 260), .StartPosition = FormStartPosition.CenterScreen,
                    .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim box As New TextBox With {.Name = "Facts", .Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill,
                    .ScrollBars = ScrollBars.Vertical, .Text = facts}
                Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}
                AddHandler ok.Click, Sub() f.Close()
                f.Controls.Add(box)
                f.Controls.Add(ok)
                f.AcceptButton = ok
                f.CancelButton = ok
                Dim ownerForm As Form = TryCast(Control.FromHandle(owner), Form)
                If ownerForm IsNot Nothing Then f.Show(ownerForm) Else f.Show()
                Return True
            Catch
                Return False
            End Try
        End Function

        Private Function ItemName(ByVal target As String) As String
            Dim p As String = target.Trim().Trim(""""c).TrimEnd("\"c, "/"c)
            Dim i As Integer = p.LastIndexOfAny(New Char() {"\"c, "/"c})
            If i >= 0 Then p = p.Substring(i + 1)
            Return If(p = "", target, p)
        End Function

        Private Function Bytes(ByVal n As Long) As String
            Return n.ToString("N0") & " bytes"
        End Function

        ' The facts of a file, folder or drive; Nothing when there is no such item.
        Private Function FactsOf(ByVal target As String) As String
            Dim p As String = target
            If Path.DirectorySeparatorChar <> "\"c Then p = p.Replace("\"c, Path.DirectorySeparatorChar)
            Dim sb As New StringBuilder
            Dim letter As Boolean = target.Length >= 2 AndAlso target.Length <= 3 AndAlso target(1) = ":"c
            Dim isDrive As Boolean = letter
            If Not isDrive AndAlso Directory.Exists(p) Then isDrive = String.Equals(Path.GetFullPath(p), Path.GetPathRoot(Path.GetFullPath(p)))
            If isDrive Then
                Dim d As DriveInfo
                Try
                    d = New DriveInfo(If(letter, target.Substring(0, 1), p))
                    If Not d.IsReady Then Return Nothing
                Catch
                    Return Nothing
                End Try
                sb.AppendLine("Path: " & d.Name)
                sb.AppendLine("Type: Drive (" & d.DriveType.ToString() & ", " & d.DriveFormat & ")")
                sb.AppendLine("Label: " & d.VolumeLabel)
                sb.AppendLine("Total size: " & Bytes(d.TotalSize))
                sb.AppendLine("Free space: " & Bytes(d.TotalFreeSpace))
                sb.AppendLine("Used space: " & Bytes(d.TotalSize - d.TotalFreeSpace))
                Return sb.ToString()
            End If
            Dim info As FileSystemInfo
            sb.AppendLine("Path: " & Path.GetFullPath(p))
            If File.Exists(p) Then
                Dim fi As New FileInfo(p)
                sb.AppendLine("Type: File")
                sb.AppendLine("Size: " & Bytes(fi.Length))
                info = fi
            ElseIf Directory.Exists(p) Then
                Dim files As Integer, folders As Integer
                Dim total As Long = FolderSize(New DirectoryInfo(p), files, folders)
                sb.AppendLine("Type: Folder")
                sb.AppendLine("Size: " & Bytes(total) & If(files >= 20000, " or more", ""))
                sb.AppendLine("Contains: " & files & " files, " & folders & " folders")
                info = New DirectoryInfo(p)
            Else
                Return Nothing
            End If
            sb.AppendLine("Created: " & info.CreationTime.ToString())
            sb.AppendLine("Modified: " & info.LastWriteTime.ToString())
            sb.AppendLine("Accessed: " & info.LastAccessTime.ToString())
            Return sb.ToString()
        End Function

        ' Sums file sizes below a folder (links not followed), stopping after 20000 files.
        Private Function FolderSize(ByVal root As DirectoryInfo, ByRef files As Integer, ByRef folders As Integer) As Long
            Dim total As Long
            Dim todo As New Stack(Of DirectoryInfo)
            todo.Push(root)
            Do While todo.Count > 0 AndAlso files < 20000
                Dim d As DirectoryInfo = todo.Pop()
                Try
                    For Each fi As FileInfo In d.GetFiles()
                        total += fi.Length
                        files += 1
                    Next
                    For Each sd As DirectoryInfo In d.GetDirectories()
                        folders += 1
                        If (sd.Attributes And FileAttributes.ReparsePoint) = 0 Then todo.Push(sd)
                    Next
                Catch
                End Try
            Loop
            Return total
        End Function
    End Module

End Namespace
