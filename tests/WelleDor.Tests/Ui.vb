Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as it runs: all UI work on one long-lived thread (default form instances
''' are kept per thread), logged in once through FrmLogin. Message boxes that a step shows are
''' closed by a timer and their texts handed back.
''' </summary>
Friend Module Ui
    Private invoker As Control
    Private thrown As Exception

    Private Sub Start()
        Dim ready As New ManualResetEventSlim
        Dim t As New Thread(Sub()
                                ' An exception in an event handler is kept for the step that raised it.
                                AddHandler Application.ThreadException, Sub(sender, e) thrown = e.Exception
                                invoker = New Control
                                invoker.CreateControl()
                                Dim handle = invoker.Handle
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.Wait()
    End Sub

    ''' <summary>Runs the step on the UI thread and hands back what it throws.</summary>
    Public Sub Run(ByVal steps As Action)
        If invoker Is Nothing Then Start()
        Dim failure As Exception = Nothing
        invoker.Invoke(Sub()
                           Try
                               steps()
                           Catch ex As Exception
                               failure = ex
                           End Try
                       End Sub)
        If failure Is Nothing Then failure = thrown
        thrown = Nothing
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure.Message, failure)
    End Sub

    Public Function Run(Of T)(ByVal steps As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = steps())
        Return result
    End Function

    ''' <summary>Runs the step; each message box or input box it shows is answered, and its text kept.</summary>
    Public Function Messages(ByVal steps As Action, ByVal ParamArray answers() As String) As List(Of String)
        Return Dialogs(steps, Nothing, answers)
    End Function

    ''' <summary>
    ''' As Messages; besides, each modal form of the program that the step opens (a picker, say) is
    ''' handed once to the handler, which works it as a user would (and closes it).
    ''' </summary>
    Public Function Dialogs(ByVal steps As Action, ByVal handler As Action(Of Form), ByVal ParamArray answers() As String) As List(Of String)
        Dim seen As New List(Of String)
        Dim left As New Queue(Of String)(answers)
        Dim handled As New HashSet(Of Form)
        Run(Sub()
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, Sub()
                                           For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                               If handler IsNot Nothing AndAlso f.Modal AndAlso f.GetType().Assembly Is GetType(WelleDor.FrmLogin).Assembly AndAlso handled.Add(f) Then handler(f)
                                           Next
                                           Answer(seen, left)
                                       End Sub
                timer.Start()
                Try
                    steps()
                Finally
                    timer.Dispose()
                End Try
            End Sub)
        Return seen
    End Function

    Private Sub Answer(ByVal seen As List(Of String), ByVal answers As Queue(Of String))
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal Then Continue For
            Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If textField IsNot Nothing Then
                seen.Add(CStr(textField.GetValue(f)))
                f.Close()
                Continue For
            End If
            Dim box = AllControls(f).OfType(Of TextBox)().FirstOrDefault()
            If box IsNot Nothing AndAlso f.GetType().Assembly IsNot GetType(WelleDor.FrmLogin).Assembly Then
                seen.Add(f.Text)
                box.Text = If(answers.Count > 0, answers.Dequeue(), "")
                f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    ''' <summary>The program's default form instances (of the UI thread).</summary>
    Public ReadOnly Property Forms As WelleDor.My.MyProject.MyForms
        Get
            Return WelleDor.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Clicks a grid's data row as the mouse does: the row becomes current, then the click and
    ''' mouse-up events, and with twice the double-click. Call it inside Run or Dialogs.
    ''' </summary>
    Public Sub ClickRow(ByVal grid As AxVSFlex8U.AxVSFlexGrid, ByVal row As Integer, Optional ByVal twice As Boolean = False)
        grid.Row = row
        Dim cell As New DataGridViewCellEventArgs(0, row - 1)
        Raise(grid, "OnCellClick", cell)
        Raise(grid, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        If twice Then Raise(grid, "OnCellDoubleClick", cell)
    End Sub

    ''' <summary>The first data row whose cell in the column holds the text.</summary>
    Public Function RowOf(ByVal grid As AxVSFlex8U.AxVSFlexGrid, ByVal column As Integer, ByVal text As String) As Integer
        Return Enumerable.Range(1, grid.Rows - 1).First(Function(r) grid.TextMatrix(r, column) = text)
    End Function

    ''' <summary>Types text at the end of a box, one key at a time as the keyboard does. Call it inside Run.</summary>
    Public Sub Type(ByVal box As TextBox, ByVal text As String)
        box.Focus()
        box.SelectionStart = box.Text.Length
        For Each c In text
            box.SelectedText = c
        Next
    End Sub

    ''' <summary>Presses a key on a control as the keyboard does, so its KeyDown handlers run. Call it inside Run.</summary>
    Public Sub Press(ByVal box As Control, Optional ByVal key As Keys = Keys.Enter)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {New KeyEventArgs(key)})
    End Sub

    Private Sub Raise(ByVal grid As Control, ByVal method As String, ByVal args As EventArgs)
        grid.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {args})
    End Sub

    ''' <summary>Closes the screens a test opened, leaving the login and the main window.</summary>
    Public Sub CloseScreens()
        Run(Sub()
                For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not TypeOf x Is WelleDor.FrmLogin AndAlso Not TypeOf x Is WelleDor.FrmWelleDor).ToList()
                    f.Close()
                Next
                ' Fonts and graphics left to the finalizer are freed now, while this thread waits:
                ' libgdiplus corrupts its heap when the finalizer frees them as this thread draws.
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End Sub)
    End Sub

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Logs in as the user of db/, as the program starts; the main window is then open.</summary>
    Public Sub Login()
        If Run(Function() Forms.FrmWelleDor.Visible) Then Return
        Run(Sub()
                Dim db = Environment.GetEnvironmentVariable("WELLEDOR_DB")
                If Not String.IsNullOrEmpty(db) Then WelleDor.My.MySettings.Default.Database = db
                Forms.FrmLogin.Show()
                Forms.FrmLogin.txtUser.Text = "admin"
                Forms.FrmLogin.txtPassword.Text = "admin"
                Forms.FrmLogin.BtnLogin.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Clicks the main window's menu item whose text contains the words; returns the form it opened.</summary>
    Public Function Open(Of T As Form)(ByVal menu As String, ByVal item As String, ByVal ParamArray answers() As String) As T
        Login()
        Messages(Sub()
                     Dim top = Forms.FrmWelleDor.MenuStrip1.Items.Cast(Of ToolStripMenuItem)().First(Function(m) m.Text.Contains(menu))
                     top.DropDownItems.Cast(Of ToolStripItem)().First(Function(m) m.Text.Contains(item)).PerformClick()
                 End Sub, answers)
        Return Run(Function() Application.OpenForms.OfType(Of T)().Last())
    End Function
End Module
