' Starts the program once for all tests of the "QC" collection: its own application framework
' (My.MyApplication.Main) on an STA thread, against the SQL and web stand-ins that tests/run.sh
' starts. Program code runs on that thread through UI(...), as the program's default form
' instances are per thread.
<CollectionDefinition("QC")>
Public Class QCCollection
    Implements ICollectionFixture(Of QCFixture)
End Class

Public Class QCFixture
    Implements IDisposable
    Public Sub New()
        App.Launch()
    End Sub
    ' Ends the program's message loop, so that Mono does not tear down a thread still drawing.
    Public Sub Dispose() Implements IDisposable.Dispose
        App.Main.BeginInvoke(New Action(Sub() Application.ExitThread()))
        App.Thread.Join(30000)
    End Sub
End Class

Public Module App
    Public Main As Form
    Public Thread As Threading.Thread
    Public ReadOnly Data As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "/"
    Public ReadOnly Web As String = Environment.GetEnvironmentVariable("QC_TEST_WEB") & "/"
    Public QuoteFormat As String ' of the main grid's Quote column once the program has started

    Sub Launch()
        If Main IsNot Nothing Then Exit Sub
        File.WriteAllText(Data & "QC.ini", "QC Ini File" & vbLf & vbLf & "[Download]" & vbLf & "useproxy=True" & vbLf &
                          "proxyname=127.0.0.1" & vbLf & "proxyport=" & Environment.GetEnvironmentVariable("QC_TEST_WEBPORT") & vbLf &
                          "[Email]" & vbLf & "language=0" & vbLf & "quote_decimal_main=4" & vbLf)
        ' A grid layout saved in an earlier session, holding the quote format the grid stand-in once kept in it.
        File.WriteAllText(Data & "Layout.xml", File.ReadAllText(Application.StartupPath & "/Layout2.xml").Replace("FieldName=""Quote""", "FieldName=""Quote"" FormatType=""Numeric"" FormatString=""0.00"""))
        Thread = New Threading.Thread(Sub() My.MyApplication.Main(New String() {}))
        Thread.SetApartmentState(Threading.ApartmentState.STA)
        Thread.IsBackground = True
        Thread.Start()
        Dim until = Now.AddMinutes(3)
        Do Until QC3x.Module1.Loaded AndAlso Main IsNot Nothing
            Assert.True(Now < until, "the main window did not load")
            Threading.Thread.Sleep(200)
            Main = Application.OpenForms.OfType(Of QC3x.Start)().FirstOrDefault()
        Loop
        Threading.Thread.Sleep(1000)
        QuoteFormat = UI(Function() Start().colQuote.DisplayFormat.FormatString)
    End Sub

    ' Runs code on the program's UI thread and returns its result.
    Function UI(Of T)(f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Sub UI(a As Action)
        Main.Invoke(a)
    End Sub

    ' The program's main window (the default instance the program's modules write to).
    Function Start() As QC3x.Start
        Return My.MyProject.Forms.Start
    End Function

    ' Starts code that opens a modal window; the test goes on while it is open.
    Function Post(a As Action) As IAsyncResult
        Return Main.BeginInvoke(a)
    End Function

    ' Waits for an open window of type T (a program form, or Mono's MessageBox form by type name).
    Function WaitForm(Of T As Form)(Optional typeName As String = Nothing) As T
        Dim until = Now.AddSeconds(30)
        Do
            Dim f = UI(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (typeName Is Nothing OrElse x.GetType().Name = typeName)))
            If f IsNot Nothing Then Return f
            Assert.True(Now < until, "no window " & If(typeName, GetType(T).Name) & UI(Function() " (open: " & String.Join(", ", Application.OpenForms.OfType(Of Form).Where(Function(x) x.Visible).Select(Function(x) x.GetType().Name)) & "; log: " & String.Join(" / ", File.ReadAllLines(Data & "QC.log").Reverse().Take(3).Reverse()) & ")"))
            Threading.Thread.Sleep(100)
        Loop
    End Function

    ' Answers the next message box with the button of that text (e.g. "OK", "Cancel") and returns its text.
    Function Answer(button As String) As String
        Dim f = WaitForm(Of Form)("MessageBoxForm")
        Return UI(Function()
                      Dim text = String.Join(" ", f.Controls.OfType(Of Control).Where(Function(c) Not TypeOf c Is Button).Select(Function(c) c.Text))
                      f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                      Return f.Text & ": " & text
                  End Function)
    End Function

    ' Fills the open file dialog (Mono's) with a path and confirms it.
    Sub FileDialog(file As String)
        Dim f = WaitForm(Of Form)("DialogForm")
        UI(Sub()
               Dim l = f.Controls.OfType(Of Label).First(Function(x) x.Text = "File name:")
               f.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) Math.Abs(c.Top - l.Top)).First().Text = file
               f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
           End Sub)
    End Sub

    ' Clicks a bar item as the user does, through one of its menu or toolbar entries (opening the
    ' menus on the way, as they fill when they open), once a running job enabled it again.
    Sub Click(item As DevExpress.XtraBars.BarItem)
        WaitFor(Function() item.Enabled, "end of the running job (" & item.Name & " disabled)")
        Idle()
        Dim v = UI(Function() Entries(Main).FirstOrDefault(Function(x) TypeOf x.Tag Is DevExpress.XtraBars.BarItemLink AndAlso CType(x.Tag, DevExpress.XtraBars.BarItemLink).Item Is item))
        Assert.True(v IsNot Nothing, "no menu or toolbar entry for " & item.Name)
        Post(Sub()
                 For Each s In Main.Controls.OfType(Of Control).SelectMany(Function(c) Descendants(c)).OfType(Of ToolStrip)()
                     HideMenus(s.Items)
                 Next
                 v.PerformClick()
             End Sub)
    End Sub

    ' Closes the menus opened on the way, the inner ones first, before the click opens a window
    ' (they would stay open over it while it is shown).
    Private Sub HideMenus(items As ToolStripItemCollection)
        For Each d In items.OfType(Of ToolStripDropDownItem)()
            HideMenus(d.DropDownItems)
            d.HideDropDown()
            ' Mono may leave a menu opened this way in keyboard mode once hidden, taking every key press.
            GetType(ToolStrip).GetProperty("KeyboardActive", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(d.DropDown, False)
        Next
    End Sub

    ' Waits until a dialog just closed left its message loop (one loop runs for the program and one
    ' for each dialog shown), and a handler that lets events in (DoEvents) returned.
    Private Sub Idle()
        WaitFor(Function()
                    Dim frames = New StackTrace().GetFrames().Select(Function(x) x.GetMethod().Name).ToArray()
                    Return frames.Count(Function(x) x = "RunLoop") <= 1 + Application.OpenForms.OfType(Of Form).Count(Function(x) x.Modal AndAlso x.Visible) AndAlso
                           Not frames.Contains("DoEvents")
                End Function, "end of a running handler")
    End Sub

    ' Clicks a control with the mouse as a user does: a real X click (xdotool) at a point of it, its middle by default.
    Sub MouseClick(c As Control, Optional at As Drawing.Point? = Nothing)
        Idle()
        Dim p = UI(Function() c.PointToScreen(If(at, New Drawing.Point(c.Width \ 2, c.Height \ 2))))
        Xdotool("mousemove " & p.X & " " & p.Y & " click 1")
    End Sub

    ' Real X input through xdotool, e.g. "type 5/1/2020" or "key Return" (for the focused control).
    Sub Xdotool(args As String)
        Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdotool", args) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Function Descendants(c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.OfType(Of Control).SelectMany(Function(x) Descendants(x)))
    End Function

    Private Iterator Function Entries(c As Control) As IEnumerable(Of ToolStripItem)
        For Each s In c.Controls.OfType(Of ToolStrip)()
            For Each i In Flatten(s.Items)
                Yield i
            Next
        Next
        For Each child As Control In c.Controls
            For Each i In Entries(child)
                Yield i
            Next
        Next
    End Function

    Private Iterator Function Flatten(items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        For Each i As ToolStripItem In items.Cast(Of ToolStripItem).ToList()
            Yield i
            If TypeOf i Is ToolStripDropDownItem Then
                CType(i, ToolStripDropDownItem).ShowDropDown()
                For Each j In Flatten(CType(i, ToolStripDropDownItem).DropDownItems)
                    Yield j
                Next
            End If
        Next
    End Function

    ' A portfolio through "new portfolio" (its tab is selected afterwards); returns its DepotID.
    Function NewDepot(name As String) As Integer
        Click(UI(Function() Start().BarButtonItem9))
        Dim f = WaitForm(Of QC3x.Depotname)()
        UI(Sub()
               f.TextEdit1.Text = name
               f.SimpleButton1.PerformClick()
           End Sub)
        WaitFor(Function() Start().XtraTabControl1.SelectedTabPage?.Text = name, "tab " & name)
        Return CInt(Sql("SELECT DepotID FROM Depots WHERE DepotName='" & name & "'"))
    End Function

    ' A security in the selected portfolio through "add security"; returns its ID.
    Function AddItem(name As String) As Integer
        Click(UI(Function() Start().BarButtonItem12))
        Dim f = WaitForm(Of QC3x.Item)()
        UI(Sub()
               f.ItemTextBox.Focus()
               f.ItemTextBox.Text = name
               f.SimpleButton1.PerformClick()
           End Sub)
        WaitFor(Function() Not f.Visible, "item dialog closed")
        Return CInt(Sql("SELECT ID FROM Items WHERE Item='" & name & "'"))
    End Function

    ' Runs SQL against the program's database and returns the first column of the first row.
    Function Sql(text As String) As Object
        Using c As New System.Data.SqlClient.SqlConnection(QC3x.Module1.connectionString)
            c.Open()
            Using cmd As New System.Data.SqlClient.SqlCommand(text, c)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' Puts a file where the web stand-in serves it for the URL http(s)://host/path.
    Sub Serve(url As String, content As String)
        Dim u As New Uri(url)
        Dim f = Web & u.Host & Uri.UnescapeDataString(u.AbsolutePath) & If(u.Query <> "", Uri.UnescapeDataString(u.Query), "")
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        File.WriteAllText(f, content)
    End Sub

    ' Waits until cond holds (the program works on its own timers).
    Sub WaitFor(cond As Func(Of Boolean), what As String, Optional seconds As Integer = 30)
        Dim until = Now.AddSeconds(seconds)
        Do Until UI(cond)
            Assert.True(Now < until, "timed out: " & what)
            Threading.Thread.Sleep(200)
        Loop
    End Sub
End Module

' After each test: closes the windows a failed test left open, so that the next test finds the
' main window alone.
Public Class TidyAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute
    Public Overrides Sub After(m As Reflection.MethodInfo)
        For i = 1 To 10
            Dim open = UI(Function() Application.OpenForms.OfType(Of Form).Where(Function(f) f IsNot Main AndAlso f.Visible).ToList())
            If open.Count = 0 Then Exit Sub
            For Each f In open
                Post(Sub() f.Close())
            Next
            Threading.Thread.Sleep(300)
        Next
    End Sub
End Class
