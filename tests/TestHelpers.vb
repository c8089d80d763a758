Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs each test's body on one long-lived STA thread, as the program runs on its one UI thread,
''' and answers the modal windows that a job opens.
''' </summary>
Public Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread

    ''' <summary>Runs the body on the UI thread with the test database open, and waits for it.</summary>
    Public Sub Run(ByVal body As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each a In work.GetConsumingEnumerable()
                                              a()
                                          Next
                                      End Sub) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         If pubConn Is Nothing Then OpenConn()
                         body()
                     Catch ex As Exception
                         failure = ExceptionDispatchInfo.Capture(ex)
                     Finally
                         ' The windows are disposed here, on their own thread, not by the finalizer.
                         For Each f In Application.OpenForms.Cast(Of Form).ToList()
                             f.Dispose()
                         Next
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Runs the action; each window that it opens is handed to answer (the window, and a message
    ''' box's text) on the UI thread, which closes it. Returns the texts of the message boxes.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal answer As Action(Of Form, String)) As List(Of String)
        Dim texts As New List(Of String)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim seen As New HashSet(Of Form)
        For Each f As Form In Application.OpenForms
            seen.Add(f)
        Next
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If seen.Contains(f) OrElse Not f.Visible Then Continue For
                                       seen.Add(f)
                                       Dim text = MessageText(f)
                                       If text IsNot Nothing Then texts.Add(text)
                                       Dim dialog = f
                                       f.BeginInvoke(Sub()
                                                         Try
                                                             answer(dialog, text)
                                                         Catch ex As Exception
                                                             If failure Is Nothing Then failure = ExceptionDispatchInfo.Capture(ex)
                                                             dialog.Close()
                                                         End Try
                                                     End Sub)
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        If failure IsNot Nothing Then failure.Throw()
        Return texts
    End Function

    ''' <summary>Runs the action and presses OK on every message box; returns their texts.</summary>
    Public Function Messages(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        Return Answering(action, Sub(f, text) f.DialogResult = reply)
    End Function

    ''' <summary>Raises a control's event as a user's click, double-click or key does, through its On... method.</summary>
    Public Sub Raise(ByVal control As Control, ByVal onEvent As String, ByVal e As EventArgs)
        control.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>Clicks the cell with the mouse, as a user does.</summary>
    Public Sub ClickCell(ByVal cell As DataGridViewCell)
        Dim grid = cell.DataGridView
        Dim r = grid.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each onEvent In {"OnMouseDown", "OnClick", "OnMouseClick", "OnMouseUp"}
            Raise(grid, onEvent, e)
        Next
    End Sub

    ''' <summary>Clicks the cell and types the text into its editor; the value is handed on when the user leaves the cell.</summary>
    Public Sub TypeIntoCell(ByVal cell As DataGridViewCell, ByVal text As String)
        ClickCell(cell)
        cell.DataGridView.BeginEdit(True)
        cell.DataGridView.EditingControl.Text = text
    End Sub

    ''' <summary>Signs in through the program's sign-in window.</summary>
    Public Sub SignIn(ByVal user As String, ByVal password As String)
        Dim frm As New RALBETRA.ufrmLogin
        AddHandler frm.Shown, Sub()
                                  frm.txtUser.Text = user
                                  frm.txtPwd.Text = password
                                  frm.btnOK.PerformClick()
                              End Sub
        Assert.Equal(DialogResult.OK, frm.ShowDialog())
    End Sub

    ''' <summary>Makes the window the active one, as a user's click does.</summary>
    Public Sub Activate(ByVal main As Form)
        main.Activate()
        For i = 1 To 40
            Application.DoEvents()
            If Form.ActiveForm Is main Then Exit For
            Threading.Thread.Sleep(50)
        Next
    End Sub

    ''' <summary>Opens the main window as the start does, with the home page inside it.</summary>
    Public Function OpenHome() As RALBETRA.ufrmsysFace_YS
        Dim main As New RALBETRA.ufrmMain
        main.Show()
        Activate(main)
        Return CType(main.MdiChildren(0), RALBETRA.ufrmsysFace_YS)
    End Function

    ''' <summary>Presses the home page's button and returns the form that opens in the main window.</summary>
    Public Function OpenFromHome(Of T As Form)(ByVal home As RALBETRA.ufrmsysFace_YS, ByVal button As Button) As T
        Activate(home.MdiParent)
        button.PerformClick()
        Dim frm = home.MdiParent.MdiChildren.OfType(Of T).Last()
        Application.DoEvents()
        Return frm
    End Function

    ' The text of Mono's message box window, or Nothing for another window.
    Private Function MessageText(ByVal f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(f)))
    End Function
End Module
