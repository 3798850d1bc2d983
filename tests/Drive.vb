Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading

''' <summary>
''' Drives the program's own forms in this process, the way Form1 joins them: pumps the message
''' loop until something holds, answers modal boxes, writes local pages and starts each test from
''' the default settings.
''' </summary>
Module Drive
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "gb tests")

    Public ReadOnly Property Forms() As Global_Browser.My.MyProject.MyForms
        Get
            Return Global_Browser.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Saved() As Global_Browser.My.MySettings
        Get
            Return Global_Browser.My.Settings
        End Get
    End Property

    ''' <summary>Pumps messages until condition holds; fails after ten seconds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String)
        Dim deadline As Date = Now.AddSeconds(10)
        Do Until condition()
            If Now > deadline Then Assert.Fail("timed out waiting for " & what)
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Runs the application's own message loop until condition holds: unlike DoEvents, it lets
    ''' shortcut keys through.
    ''' </summary>
    Public Sub RunUntil(ByVal condition As Func(Of Boolean), ByVal what As String)
        Dim deadline As Date = Now.AddSeconds(10)
        Dim loopContext As New ApplicationContext
        Dim ticker As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler ticker.Tick, Sub()
                                    If condition() OrElse Now > deadline Then loopContext.ExitThread()
                                End Sub
        ticker.Start()
        Application.Run(loopContext)
        ticker.Dispose()
        Assert.That(condition(), "timed out waiting for " & what)
    End Sub

    ''' <summary>Pumps messages for a while, for what must not happen.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 300)
        Dim deadline As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Writes an HTML page into the test folder and returns its path.</summary>
    Public Function Page(ByVal name As String, ByVal title As String, Optional ByVal body As String = "") As String
        Directory.CreateDirectory(Folder)
        Dim file As String = Path.Combine(Folder, name & ".html")
        IO.File.WriteAllText(file, "<html><head><title>" & title & "</title></head><body " & body & ">" & name & "</body></html>")
        Return file
    End Function

    ''' <summary>
    ''' Runs answer on the first visible form that matches, from inside the modal loop that shows
    ''' it; returns a flag that tells whether it ran.
    ''' </summary>
    Public Function Answer(ByVal matches As Func(Of Form, Boolean), ByVal respond As Action(Of Form)) As Func(Of Boolean)
        Dim done As Boolean = False
        Dim ticker As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler ticker.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If f.Visible AndAlso matches(f) Then
                                            ticker.Dispose()
                                            done = True
                                            respond(f)
                                            Exit For
                                        End If
                                    Next
                                End Sub
        ticker.Start()
        Return Function() done
    End Function

    ''' <summary>The text of a message box (Mono's MessageBoxForm keeps it in msgbox_text).</summary>
    Public Function MessageText(ByVal box As Form) As String
        Return CStr(Field(box, "msgbox_text"))
    End Function

    Public Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>Answers the next form titled title: types text into its text box and accepts it.</summary>
    Public Function Reply(ByVal title As String, ByVal text As String) As Func(Of Boolean)
        Return Answer(Function(f) f.Text = title, Sub(f)
                                                      f.Controls.OfType(Of TextBox).First.Text = text
                                                      CType(f.AcceptButton, IButtonControl).PerformClick()
                                                  End Sub)
    End Function

    ''' <summary>Answers the next file dialog with this file, or cancels it when file is Nothing.</summary>
    Public Function ChooseFile(ByVal file As String) As Func(Of Boolean)
        Return Answer(Function(f) f.GetType().Name = "DialogForm", Sub(f)
                                                                       Dim dialog As Object = Field(f, "owner")
                                                                       If file Is Nothing Then
                                                                           CType(Field(dialog, "cancelButton"), Button).PerformClick()
                                                                       Else
                                                                           CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = file
                                                                           CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                                                                       End If
                                                                   End Sub)
    End Function

    ''' <summary>A private field of Mono's own dialogs.</summary>
    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim type As Type = target.GetType()
        Do Until type.GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) IsNot Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>Starts the main window with these home pages and waits for its tabs.</summary>
    Public Function Start(ByVal ParamArray home() As String) As Form1
        Saved.home.Clear()
        Saved.home.AddRange(home)
        Dim main As Form1 = Forms.Form1
        main.Show()
        WaitFor(Function() main.MdiTabStrip2.Tabs.VisibleCount = home.Length, home.Length & " tabs")
        Return main
    End Function

    ''' <summary>Starts the main window with these home pages; returns the active tab once loaded.</summary>
    Public Function Open(ByVal ParamArray home() As String) As IeForm
        Dim tab As IeForm = CType(Start(home).ActiveMdiChild, IeForm)
        WaitFor(Function() tab.browser.Url IsNot Nothing AndAlso Not tab.ToolStripButton4.Visible, "the page")
        Return tab
    End Function

    ''' <summary>Waits until the tab shows the page with this title.</summary>
    Public Sub Shows(ByVal tab As Form, ByVal title As String)
        WaitFor(Function() tab.Text = title, "the page " & title)
    End Sub

    ''' <summary>One connection to the X display for every click and key press.</summary>
    Private ReadOnly display As IntPtr = XOpenDisplay(IntPtr.Zero)

    <DllImport("libX11.so.6")> Private Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Function XKeysymToKeycode(ByVal display As IntPtr, ByVal keysym As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Function XSetInputFocus(ByVal display As IntPtr, ByVal window As IntPtr, ByVal revert As Integer, ByVal time As IntPtr) As Integer
    End Function
    <DllImport("libXtst.so.6")> Private Function XTestFakeMotionEvent(ByVal display As IntPtr, ByVal screen As Integer, ByVal x As Integer, ByVal y As Integer, ByVal delay As IntPtr) As Integer
    End Function
    <DllImport("libXtst.so.6")> Private Function XTestFakeButtonEvent(ByVal display As IntPtr, ByVal button As Integer, ByVal down As Boolean, ByVal delay As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Function XFlush(ByVal display As IntPtr) As Integer
    End Function
    <DllImport("libXtst.so.6")> Private Function XTestFakeKeyEvent(ByVal display As IntPtr, ByVal keycode As Integer, ByVal down As Boolean, ByVal delay As IntPtr) As Integer
    End Function

    ''' <summary>Clicks the middle of this part of a control with the mouse (XTest), as a user does.</summary>
    Public Sub ClickAt(ByVal target As Control, ByVal area As Rectangle)
        Dim spot As Point = target.PointToScreen(New Point(area.X + area.Width \ 2, area.Y + area.Height \ 2))
        XTestFakeMotionEvent(display, -1, spot.X, spot.Y, IntPtr.Zero)
        XTestFakeButtonEvent(display, 1, True, IntPtr.Zero)
        XTestFakeButtonEvent(display, 1, False, IntPtr.Zero)
        XFlush(display)
        Pump()
    End Sub

    ''' <summary>
    ''' Clicks the middle of a tool strip's text box, which must be the control under the mouse there and
    ''' wide enough to see, and types text over what it holds with key presses, as a user does.
    ''' </summary>
    Public Sub TypeInto(ByVal box As ToolStripTextBox, ByVal text As String)
        Dim middle As New Point(box.Bounds.X + box.Bounds.Width \ 2, box.Bounds.Y + box.Bounds.Height \ 2)
        Assert.That(box.Owner.GetChildAtPoint(middle), Iz.SameAs(box.Control), "the box under the click")
        Assert.That(box.Control.Width, Iz.GreaterThanOrEqualTo(100), "the width of the box")
        ClickAt(box.Owner, box.Bounds)
        Dim window As Form = box.Owner.FindForm.MdiParent
        Press(window, &HFF57)
        Press(window, &HFFE1, &HFF50)
        Press(window, &HFFFF)
        For Each c As Char In text
            If Char.IsUpper(c) Or "&_:?".Contains(c) Then Press(window, &HFFE1, AscW(c)) Else Press(window, AscW(c))
        Next
        WaitFor(Function() box.Text = text, "the typed text")
        ' A user's pause: IeForm's SmartClient decides every 300 ms what Enter in the address box does.
        Pump()
    End Sub

    ''' <summary>The colour on the screen at this point of a control, as a user sees it.</summary>
    Public Function ScreenColor(ByVal target As Control, ByVal spot As Point) As Integer
        Using shot As New Bitmap(1, 1)
            Using screen As Graphics = Graphics.FromImage(shot)
                screen.CopyFromScreen(target.PointToScreen(spot), Point.Empty, shot.Size)
            End Using
            Return shot.GetPixel(0, 0).ToArgb
        End Using
    End Function

    ''' <summary>Presses Ctrl and a letter on the X display (XTest), as a user does.</summary>
    Public Sub PressCtrl(ByVal window As Form, ByVal letter As Char)
        Press(window, &HFFE3, AscW(letter))
    End Sub

    ''' <summary>Presses these X keys together in the window, as a user does.</summary>
    Public Sub Press(ByVal window As Form, ByVal ParamArray keysyms() As Integer)
        XSetInputFocus(display, window.Handle, 2, IntPtr.Zero)
        Dim keys() As Integer = keysyms.Select(Function(k) XKeysymToKeycode(display, New IntPtr(k))).ToArray
        For Each down As Boolean In {True, False}
            For Each key As Integer In If(down, keys, keys.Reverse.ToArray)
                XTestFakeKeyEvent(display, key, down, IntPtr.Zero)
            Next
        Next
        XFlush(display)
    End Sub
End Module

''' <summary>
''' Every test starts from the default settings with firstRun set, so no sound plays, and ends with
''' every form closed.
''' </summary>
Public MustInherit Class FormTest
    <SetUp> Public Sub ResetSettings()
        Saved.Reset()
        Saved.firstRun = True
        Directory.SetCurrentDirectory(TestContext.CurrentContext.TestDirectory)
    End Sub

    <TearDown> Public Sub CloseForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        Pump(100)
    End Sub
End Class
