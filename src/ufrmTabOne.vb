Imports System.Data.OleDb
Imports MicoLibrary.sysUtils
Imports Microsoft.Reporting.WinForms

''' <summary>
''' The one-table list and edit form: a toolbar, the list page (tabPage1) and the edit page
''' (TabPage2). The form's event code in its Tag names its settings row in tbsysmenusub
''' (myhashTab); the form's own oInitData sets the edit state (edtForm) that the toolbar works on.
''' </summary>
Public Class ufrmTabOne
    Inherits Form

    Protected Friend WithEvents pnlToolBar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 36}
    Protected Friend WithEvents btnAdd As New Button With {.Text = "新增"}
    Protected Friend WithEvents btnEdit As New Button With {.Text = "修改"}
    Protected Friend WithEvents btnSave As New Button With {.Text = "存储"}
    Protected Friend WithEvents btnDel As New Button With {.Text = "删除"}
    Protected Friend WithEvents btnPrint As New Button With {.Text = "打印"}
    Protected Friend WithEvents btnRefresh As New Button With {.Text = "刷新"}
    ''' <summary>
    ''' The three review stage buttons. FindData shows each one only where the form has that stage
    ''' and sets its caption.
    ''' </summary>
    Protected Friend WithEvents btnHJ1 As New Button With {.Text = "审核"}
    Protected Friend WithEvents btnHJ2 As New Button With {.Text = "复核"}
    Protected Friend WithEvents btnHJ3 As New Button With {.Text = "过账"}
    Protected Friend WithEvents btnExit As New Button With {.Text = "退出"}
    Protected Friend WithEvents tcMain As New TabControl With {.Dock = DockStyle.Fill}
    Protected Friend WithEvents tabPage1 As New TabPage With {.Text = "列表"}
    Protected Friend WithEvents TabPage2 As New TabPage With {.Text = "编辑"}
    Protected Friend WithEvents pnlBottom As New Panel With {.Dock = DockStyle.Top, .Height = 56}
    Protected Friend WithEvents chkDat As New CheckBox With {.Text = "日期", .Location = New Point(8, 5), .AutoSize = True}
    Protected Friend WithEvents dat1 As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy-MM-dd", .Location = New Point(70, 2), .Width = 110}
    Protected Friend WithEvents lbTo As New Label With {.Text = "至", .Location = New Point(185, 6), .AutoSize = True}
    Protected Friend WithEvents dat2 As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy-MM-dd", .Location = New Point(205, 2), .Width = 110}
    Protected Friend WithEvents lbKey As New Label With {.Text = "查詢字:", .Location = New Point(8, 32), .AutoSize = True}
    Protected Friend WithEvents TextBox1 As New TextBox With {.Location = New Point(70, 28), .Width = 245}
    Protected Friend WithEvents btnFind As New Button With {.Text = "查询", .Location = New Point(325, 6), .Size = New Size(60, 43)}
    Protected Friend WithEvents btnAdvance As New Button With {.Text = "全部", .Location = New Point(390, 6), .Size = New Size(60, 43)}
    ''' <summary>
    ''' Full-row single selection, so CurrentRow is the one record that a double-click, 修改 and 删除
    ''' act on.
    ''' </summary>
    Protected Friend WithEvents dgvView As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
    ''' <summary>
    ''' Holds the open record's SYSBH. Empty means no record is open, and printing, deleting and
    ''' reviewing then do nothing.
    ''' </summary>
    Protected Friend WithEvents lbSysbh As New Label With {.Location = New Point(4, 4), .AutoSize = True}
    Protected Friend WithEvents cmsMenu As New ContextMenuStrip
    Protected Friend WithEvents tsmiCopy As New ToolStripMenuItem With {.Text = "复制"}

    ''' <summary>The form's settings: its event's tbsysmenusub row, by column name.</summary>
    Protected Friend myhashTab As New Hashtable(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Shared edit state: the master dataset and adapter, the select, where and order parts, the
    ''' edit containers, the review stage controls and the report names. The form's oInitData fills
    ''' it, and FindData, the toolbar handlers and Review all read it.
    ''' </summary>
    Protected Friend edtForm As New clsEdtForm
    ''' <summary>
    ''' Assigned by a form that has signatures. ShowSigns skips any stage whose picture is unset.
    ''' </summary>
    Protected Friend picSign1, picSign2, picSign3 As PictureBox
    ''' <summary>
    ''' Set while FindData runs, so the oInitData call it makes cannot start a second FindData.
    ''' </summary>
    Private finding As Boolean

    Public Sub New()
        Size = New Size(1000, 700)
        pnlToolBar.Controls.AddRange(New Control() {btnAdd, btnEdit, btnSave, btnDel, btnPrint, btnRefresh, btnHJ1, btnHJ2, btnHJ3, btnExit})
        pnlBottom.Controls.AddRange(New Control() {chkDat, dat1, lbTo, dat2, lbKey, TextBox1, btnFind, btnAdvance})
        ' dgvView is added before pnlBottom, so the search panel docks at the top first and the
        ' grid fills the rest. pnlToolBar and tcMain are added in the same order for the same
        ' reason.
        tabPage1.Controls.Add(dgvView)
        tabPage1.Controls.Add(pnlBottom)
        TabPage2.Controls.Add(lbSysbh)
        tcMain.TabPages.AddRange(New TabPage() {tabPage1, TabPage2})
        cmsMenu.Items.Add(tsmiCopy)
        Controls.Add(tcMain)
        Controls.Add(pnlToolBar)
        AddHandler dgvView.DataError, AddressOf grdDataError
        AddHandler dgvView.RowPostPaint, AddressOf RowPostPaint
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim adt As New OleDbDataAdapter With {.SelectCommand = New OleDbCommand("select * from tbsysmenusub where EVENT=?", pubConn)}
        ' The event code is the numeric value of the form's Tag. An empty Tag gives 0.
        adt.SelectCommand.Parameters.Add(New OleDbParameter With {.Value = Val(readValue(Tag))})
        Dim dt As New DataTable
        adt.Fill(dt)
        For Each col As DataColumn In dt.Columns
            ' Every column of the settings query becomes a key even when no row matches; its value
            ' is then "". The table ignores case, so "MASTTAB" finds a column named MastTab.
            myhashTab(col.ColumnName) = If(dt.Rows.Count = 0, "", readValue(dt.Rows(0)(col)))
        Next
        edtForm.Settings = myhashTab
        edtForm.Limitwhe = readValue(myhashTab("LIMITWHE"))
        ' The base OnLoad raises Load only after the settings are read, so Load handlers can
        ' already use myhashTab and edtForm.
        MyBase.OnLoad(e)
    End Sub

    Friend Overridable Function oInitData() As Boolean
        ' The base loads the list; forms override this to set edtForm first.
        Return FindData()
    End Function

    Friend Overridable Function oAddData() As Boolean
        Return True
    End Function

    Friend Overridable Function oSavData() As Boolean
        Return True
    End Function

    Friend Overridable Function oDelData() As Boolean
        Return True
    End Function

    Friend Overridable Function oRefresh() As Boolean
        Return True
    End Function

    ''' <summary>Where the form offers two formats (repNam1, repNam2), the user chooses one into PrintRepName.</summary>
    Friend Overridable Function oPrtData(Optional ByVal intStart As Int32 = 10) As Boolean
        ' The choice is offered only when both report names are set. Otherwise PrintRepName is
        ' left as it is and printing goes on.
        If readValue(edtForm.repNam1) = "" OrElse readValue(edtForm.repNam2) = "" Then Return True
        Dim frm As New Form With {.Text = readValue("选择打印格式", ShowTyp), .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent, .ClientSize = New Size(260, 110)}
        Dim opt1 As New RadioButton With {.Text = edtForm.repfileNam1, .Location = New Point(20, 10), .AutoSize = True, .Checked = True}
        Dim opt2 As New RadioButton With {.Text = edtForm.repfileNam2, .Location = New Point(20, 40), .AutoSize = True}
        Dim btnOK As New Button With {.Text = "确定", .Location = New Point(90, 75), .DialogResult = DialogResult.OK}
        frm.Controls.AddRange(New Control() {opt1, opt2, btnOK})
        frm.AcceptButton = btnOK
        ' Closing the dialog any other way returns False, which makes btnPrint stop.
        If frm.ShowDialog() <> DialogResult.OK Then Return False
        ' The captions show repfileNam1 and repfileNam2, but the chosen value is repNam1 or
        ' repNam2.
        edtForm.PrintRepName = If(opt2.Checked, edtForm.repNam2, edtForm.repNam1)
        Return True
    End Function

    ' The master table's name in the settings.
    Protected Function MastTab() As String
        Return myhashTab("MASTTAB").ToString.Trim
    End Function

    ''' <summary>The form's oInitData sets the edit state; then the list shows select Mainsel from MASTTAB where Buildwhe Buildord.</summary>
    Protected Function FindData() As Boolean
        If finding Then Return True
        finding = True
        ' The Finally block clears the flag on every way out, including Return False and an
        ' exception.
        Try
            ' When the form's oInitData reports False, the list is not reread.
            If Not oInitData() Then Return False
            ' A review stage's button shows where the form has the stage, captioned by its done status.
            For Each stage In {Tuple.Create(btnHJ1, edtForm.HJ1_Stat, "HJ1_JSZT"), Tuple.Create(btnHJ2, edtForm.HJ2_Stat, "HJ2_JSZT"), Tuple.Create(btnHJ3, edtForm.HJ3_Stat, "HJ3_JSZT")}
                stage.Item1.Visible = stage.Item2 IsNot Nothing
                ' Every leading 已 is trimmed from the done status, so a stored 已审核 captions the
                ' button 审核.
                If readValue(myhashTab(stage.Item3)) <> "" Then stage.Item1.Text = readValue(myhashTab(stage.Item3)).TrimStart("已"c)
            Next
            For Each cmd In {edtForm.MainAdpt.SelectCommand, edtForm.MainAdpt.InsertCommand, edtForm.MainAdpt.UpdateCommand, edtForm.MainAdpt.DeleteCommand}
                If cmd IsNot Nothing Then cmd.Connection = pubConn
            Next
            ' "where" is always written, so Buildwhe must not be empty. For example, Mainsel "*",
            ' MASTTAB T, Buildwhe "1=1" and an empty Limitwhe give "select * from T where 1=1 "
            ' followed by Buildord.
            edtForm.MainAdpt.SelectCommand.CommandText = "select " & edtForm.Mainsel & " from " & MastTab() & " where " & edtForm.Buildwhe &
                IIf(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe) & " " & edtForm.Buildord
            ' The table is cleared and refilled, not replaced, so dgvView's binding stays valid.
            If edtForm.Mainds.Tables.Contains(MastTab()) Then edtForm.Mainds.Tables(MastTab()).Clear()
            edtForm.MainAdpt.Fill(edtForm.Mainds, MastTab())
            Dim dt = edtForm.Mainds.Tables(MastTab())
            ' The SYSBH key is set once and lets Rows.Find work in Review, printing and the lines
            ' form's delete. The select must include SYSBH.
            If dt.PrimaryKey.Length = 0 Then dt.PrimaryKey = {dt.Columns("SYSBH")}
            If dgvView.DataSource Is Nothing Then
                dgvView.DataSource = edtForm.Mainds
                dgvView.DataMember = MastTab()
            End If
            Return True
        Finally
            finding = False
        End Try
    End Function

    ' The edit controls: those inside EditContain1..3 whose Tag names a column of the master table.
    Private Iterator Function EditControls(Optional ByVal parent As Control = Nothing) As IEnumerable(Of Control)
        If parent Is Nothing Then
            For Each box In {edtForm.EditContain1, edtForm.EditContain2, edtForm.EditContain3}
                If box Is Nothing Then Continue For
                For Each c In EditControls(box)
                    Yield c
                Next
            Next
            Return
        End If
        For Each c As Control In parent.Controls
            ' A control counts only if its Tag names a master column; the recursion also looks
            ' inside every child, matching or not. The master table must already be filled.
            If TypeOf c.Tag Is String AndAlso CStr(c.Tag) <> "" AndAlso edtForm.Mainds.Tables(MastTab()).Columns.Contains(CStr(c.Tag)) Then Yield c
            For Each inner In EditControls(c)
                Yield inner
            Next
        Next
    End Function

    ' Shows a column's value in an edit control, or clears it with Nothing.
    Private Shared Sub ShowValue(ByVal c As Control, ByVal value As Object)
        If TypeOf c Is CheckBox Then
            ' A check box is ticked for the text "True" or "1"; any other value clears it.
            CType(c, CheckBox).Checked = readValue(value) = "True" OrElse readValue(value) = "1"
        ElseIf TypeOf c Is ComboBox AndAlso value Is Nothing Then
            ' A combo box is emptied only when cleared with Nothing. When given a value it takes
            ' the Else branch like any other control.
            CType(c, ComboBox).SelectedIndex = -1
            c.Text = ""
        Else
            c.Text = readValue(value)
        End If
    End Sub

    ''' <summary>Loads the list's current record into the edit page.</summary>
    Private Sub dgvView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvView.DoubleClick
        If dgvView.CurrentRow Is Nothing Then Exit Sub
        Dim dr = CType(dgvView.CurrentRow.DataBoundItem, DataRowView).Row
        For Each c In EditControls().ToList()
            ' Indexing by Tag is valid because EditControls yields only controls whose Tag is a
            ' master column.
            ShowValue(c, dr(CStr(c.Tag)))
        Next
        lbSysbh.Text = readValue(dr("SYSBH"))
        ' A stage whose status is not stored shows done where this record's reviewer is.
        For Each stage In {Tuple.Create(edtForm.HJ1_Stat, edtForm.HJ1_User, 1), Tuple.Create(edtForm.HJ2_Stat, edtForm.HJ2_User, 2), Tuple.Create(edtForm.HJ3_Stat, edtForm.HJ3_User, 3)}
            ' A stage's status box is set when it is empty or its Tag is not a column of the
            ' record. It gets HJn_JSZT when the stage's user box has text, otherwise HJn_KSZT. For
            ' example, a name in HJ2_User with an unstored HJ2_Stat gives HJ2_Stat the HJ2_JSZT
            ' text.
            If stage.Item1 IsNot Nothing AndAlso stage.Item2 IsNot Nothing AndAlso (stage.Item1.Text = "" OrElse Not dr.Table.Columns.Contains(readValue(stage.Item1.Tag))) Then stage.Item1.Text = readValue(myhashTab("HJ" & stage.Item3 & If(stage.Item2.Text = "", "_KSZT", "_JSZT")))
        Next
        ShowSigns()
        tcMain.SelectedTab = TabPage2
    End Sub

    ' Each stage's signature shows while its status is the done status.
    Private Sub ShowSigns()
        Dim stages = {Tuple.Create(edtForm.HJ1_Stat, picSign1, "HJ1_JSZT"), Tuple.Create(edtForm.HJ2_Stat, picSign2, "HJ2_JSZT"), Tuple.Create(edtForm.HJ3_Stat, picSign3, "HJ3_JSZT")}
        For Each stage In stages
            ' A signature shows only when the status is non-empty and equals the done text, so an
            ' empty HJn_JSZT setting never shows one.
            If stage.Item1 IsNot Nothing AndAlso stage.Item2 IsNot Nothing Then stage.Item2.Visible = stage.Item1.Text <> "" AndAlso stage.Item1.Text = readValue(myhashTab(stage.Item3))
        Next
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        For Each c In EditControls().ToList()
            ShowValue(c, Nothing)
        Next
        ' The expression asks for max(SYSBH)+1, and isnull makes an empty table give 1.
        lbSysbh.Text = getFieldValue(MastTab(), "isnull(max(SYSBH),0)+1", "")
        tcMain.SelectedTab = TabPage2
        ' oAddData runs after the boxes are cleared, so a form's defaults are not wiped. ShowSigns
        ' then hides the signatures of the blank statuses.
        oAddData()
        ShowSigns()
    End Sub

    Private Sub tsmiCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiCopy.Click
        ' The edit boxes keep their values and only the SYSBH changes, so the shown record now
        ' carries a fresh number.
        lbSysbh.Text = getFieldValue(MastTab(), "isnull(max(SYSBH),0)+1", "")
        tcMain.SelectedTab = TabPage2
    End Sub

    ''' <summary>Opens the list's current record as a double-click on it does, with the forms' own handlers.</summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        ' The protected OnDoubleClick is called through reflection so the DoubleClick event is
        ' raised and every Handles dgvView.DoubleClick runs, derived forms' included.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgvView, {e})
    End Sub

    ' The grids inside the control, at any depth.
    Private Iterator Function Grids(ByVal parent As Control) As IEnumerable(Of DataGridView)
        For Each c As Control In parent.Controls
            If TypeOf c Is DataGridView Then Yield CType(c, DataGridView)
            For Each inner In Grids(c)
                Yield inner
            Next
        Next
    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' Validate commits the focused control's value. The grids are then ended one by one, at
        ' any depth of TabPage2.
        Validate()
        ' The edit page's grids hand their current edit to their tables, which Validate does not under Mono.
        For Each grid In Grids(TabPage2)
            grid.EndEdit()
            ' EndCurrentEdit pushes the pending row edit through the grid's binding into its
            ' table.
            If grid.DataSource IsNot Nothing Then grid.BindingContext(grid.DataSource, grid.DataMember).EndCurrentEdit()
        Next
        oSavData()
    End Sub

    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDel.Click
        ' On the list page the selected row's record is the one deleted: it is opened as 修改 opens it.
        If tcMain.SelectedTab Is tabPage1 AndAlso dgvView.CurrentRow IsNot Nothing Then
            btnEdit_Click(sender, e)
            ' Opening the record switches to the edit page, so the list page is put back.
            tcMain.SelectedTab = tabPage1
        End If
        If lbSysbh.Text = "" Then Exit Sub
        If MsgBox(readValue("确认删除当前记录吗？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) <> MsgBoxResult.Yes Then Exit Sub
        ' Only on success are the boxes and lbSysbh cleared. The list is not reread here.
        If oDelData() Then
            For Each c In EditControls().ToList()
                ShowValue(c, Nothing)
            Next
            lbSysbh.Text = ""
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        FindData()
        tcMain.SelectedTab = tabPage1
    End Sub

    ''' <summary>Shows all records: the search box and the date range are cleared.</summary>
    Private Sub btnAdvance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdvance.Click
        TextBox1.Text = ""
        chkDat.Checked = False
        ' After clearing, it runs the same search as 查询 and shows the list page.
        btnFind_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        ' oRefresh runs before the list is reread, so a form can prepare what FindData reads.
        oRefresh()
        FindData()
    End Sub

    ''' <summary>Prints the record: the report PrintRepName with the record, its lines (prtdetTab1) and the parameters prtp1..3.</summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        If lbSysbh.Text = "" OrElse Not oPrtData() OrElse edtForm.PrintRepName.Trim = "" Then Exit Sub
        Dim viewer As New ReportViewer With {.Dock = DockStyle.Fill}
        ' The report is an embedded resource named RALBETRA.<PrintRepName>.rdlc.
        viewer.LocalReport.ReportEmbeddedResource = "RALBETRA." & edtForm.PrintRepName.Trim & ".rdlc"
        ' Clone copies only the schema and ImportRow adds the open record, so the report sees one
        ' master row, or none if the record is not in the list.
        Dim master = edtForm.Mainds.Tables(MastTab()).Clone()
        Dim dr = edtForm.Mainds.Tables(MastTab()).Rows.Find(lbSysbh.Text)
        If dr IsNot Nothing Then master.ImportRow(dr)
        ' The data source names must match the datasets named in the report.
        viewer.LocalReport.DataSources.Add(New ReportDataSource(MastTab(), master))
        If readValue(edtForm.prtdetTab1) <> "" Then viewer.LocalReport.DataSources.Add(New ReportDataSource(edtForm.prtdetTab1, edtForm.Mainds.Tables(edtForm.prtdetTab1)))
        ' Only the prtp keys present in pubShareHash become parameters.
        viewer.LocalReport.SetParameters(From key In {"prtp1", "prtp2", "prtp3"} Where pubShareHash.ContainsKey(key) Select New ReportParameter(key, readValue(pubShareHash(key))))
        viewer.RefreshReport()
        Dim frm As New Form With {.Text = edtForm.PrintRepName, .Size = New Size(900, 600)}
        frm.Controls.Add(viewer)
        frm.ShowDialog()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>A review stage: its status goes from HJn_KSZT to the done status HJn_JSZT with the user and date, or back.</summary>
    Private Sub Review(ByVal stage As Integer, ByVal stat As Control, ByVal user As Control, ByVal dat As Control, ByVal gh As Control)
        ' Without a status control for the stage or an open record, nothing happens.
        If stat Is Nothing OrElse lbSysbh.Text = "" Then Exit Sub
        Dim done = readValue(myhashTab("HJ" & stage & "_JSZT"))
        ' The button toggles. If the status already shows the done text, the stage is undone: it
        ' goes back to HJn_KSZT and user, number and date are cleared. Otherwise it gets the done
        ' text, pubEmpNam, pubEmpNo and the current time.
        Dim undo = stat.Text = done
        stat.Text = If(undo, readValue(myhashTab("HJ" & stage & "_KSZT")), done)
        If user IsNot Nothing Then user.Text = If(undo, "", pubEmpNam)
        If gh IsNot Nothing Then gh.Text = If(undo, "", pubEmpNo)
        If dat IsNot Nothing Then dat.Text = If(undo, "", Format(Now, "yyyy-MM-dd HH:mm"))
        ' The stage's boxes go into the record's columns they name, for a form that saves no others.
        Dim dr = edtForm.Mainds.Tables(MastTab()).Rows.Find(lbSysbh.Text)
        For Each c In {stat, user, dat, gh}
            ' A control is written only when its Tag names a column of the record.
            If dr IsNot Nothing AndAlso c IsNot Nothing AndAlso dr.Table.Columns.Contains(readValue(c.Tag)) Then dr(CStr(c.Tag)) = c.Text
        Next
        ShowSigns()
        ' The signatures are redrawn from the new status before the form's save runs.
        oSavData()
    End Sub

    Private Sub btnHJ1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHJ1.Click
        Review(1, edtForm.HJ1_Stat, edtForm.HJ1_User, edtForm.HJ1_Date, edtForm.HJ1_GH)
    End Sub

    Private Sub btnHJ2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHJ2.Click
        Review(2, edtForm.HJ2_Stat, edtForm.HJ2_User, edtForm.HJ2_Date, edtForm.HJ2_GH)
    End Sub

    Private Sub btnHJ3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHJ3.Click
        Review(3, edtForm.HJ3_Stat, edtForm.HJ3_User, edtForm.HJ3_Date, edtForm.HJ3_GH)
    End Sub
End Class
