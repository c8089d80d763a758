Imports System.Data.OleDb
Imports MicoLibrary.sysUtils

''' <summary>
''' The voucher form with detail lines: ufrmTabOne with the lines grid (grdEdit1, filled by adtEdit1
''' into the table D1) on the edit page, and the detail list (rmvDetail over SEARCHTABNAM) under
''' the voucher list.
''' </summary>
Public Class ufrmMore
    Inherits ufrmTabOne

    Protected Friend WithEvents DsMain As New dsLibrary
    Protected Friend WithEvents adtMain As New OleDbDataAdapter
    Protected Friend WithEvents pnlDettop As New Panel With {.Dock = DockStyle.Top, .Height = 98}
    Protected Friend WithEvents lbBH As New Label With {.Text = "单据号:", .AutoSize = True}
    Protected Friend WithEvents txtBH As New TextBox
    Protected Friend WithEvents tabEdit As New TabControl With {.Dock = DockStyle.Fill}
    Protected Friend WithEvents tabMain As New TabPage
    Protected Friend WithEvents pnlDetbottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 111}
    Protected Friend WithEvents pnlDet As New Panel With {.Dock = DockStyle.Bottom, .Height = 300}
    Protected Friend WithEvents pnlDetlook As New Panel With {.Dock = DockStyle.Left, .Width = 545}
    Protected Friend WithEvents pnlDetlook1 As New Panel With {.Location = New Point(3, 3), .Size = New Size(537, 63)}
    Protected Friend WithEvents pnlDetlook3 As New Panel With {.Location = New Point(3, 70), .Size = New Size(537, 64)}
    ''' <summary>
    ''' The range defaults to the whole current year, 1 January to 31 December. Its yyyy-MM-dd text
    ''' is what btnDetFind passes as the two PZRQ bounds.
    ''' </summary>
    Protected Friend WithEvents DatDetCx1 As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy-MM-dd", .Location = New Point(8, 33), .Width = 110, .Value = New Date(Today.Year, 1, 1)}
    Protected Friend WithEvents DatDetCx2 As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy-MM-dd", .Location = New Point(124, 33), .Width = 110, .Value = New Date(Today.Year, 12, 31)}
    Protected Friend WithEvents btnDetFind As New Button With {.Text = "查询明细", .Location = New Point(3, 3), .Size = New Size(80, 26)}
    Protected Friend WithEvents btnDetAdv As New Button With {.Text = "全部明细", .Location = New Point(90, 3), .Size = New Size(80, 26)}
    Protected Friend WithEvents chkYue As New CheckBox With {.Text = "按月", .Location = New Point(3, 74), .AutoSize = True}
    ''' <summary>
    ''' Only one month can be selected, so PickedMonth reads at most one item. HideSelection is off
    ''' so the picked month stays marked while the buttons have focus.
    ''' </summary>
    Protected Friend WithEvents lvMonth As New ListView With {.View = View.List, .Location = New Point(60, 70), .Size = New Size(480, 43), .MultiSelect = False, .HideSelection = False}
    ''' <summary>
    ''' rmvDetail gets its columns from the SEARCHTABNAM settings in LoadLines, and ShowDetail binds
    ''' it to its table on the first query.
    ''' </summary>
    Protected Friend WithEvents rmvDetail As New ufrmRepOne.RowMergeView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}

    ''' <summary>The lines grid, its adapter and the columns it reads, as the form's oInitData sets them.</summary>
    Protected Friend grdEdit1 As DataGridView
    ''' <summary>
    ''' The adapter's commands are rebound to pubConn each time LoadLines runs. Any of them left
    ''' unset is skipped.
    ''' </summary>
    Protected Friend adtEdit1 As OleDbDataAdapter
    ''' <summary>
    ''' Spliced as it stands into the select list of the lines query. The default * reads every
    ''' column of DETTAB1.
    ''' </summary>
    Protected Friend selZD1 As String = "*"
    Private Const LinesTable = "D1"

    Public Sub New()
        pnlDettop.Controls.AddRange(New Control() {lbBH, txtBH})
        lbBH.Location = New Point(848, 35)
        txtBH.Location = New Point(895, 28)
        tabEdit.TabPages.Add(tabMain)
        ' The fill control is added first. WinForms docks the last-added control first, so
        ' pnlDettop and pnlDetbottom take their space before tabEdit fills what remains.
        TabPage2.Controls.Add(tabEdit)
        TabPage2.Controls.Add(pnlDetbottom)
        TabPage2.Controls.Add(pnlDettop)
        pnlDetlook1.Controls.AddRange(New Control() {DatDetCx1, DatDetCx2})
        pnlDetlook3.Controls.AddRange(New Control() {btnDetFind, btnDetAdv})
        For m = 1 To 12
            ' Tag carries the month as an integer, 1 to 12, which PickedMonth reads back.
            lvMonth.Items.Add(New ListViewItem(m & "月") With {.Tag = m})
        Next
        pnlDetlook.Controls.AddRange(New Control() {pnlDetlook1, pnlDetlook3, chkYue, lvMonth})
        ' rmvDetail is added before pnlDetlook, so the left panel docks first and the grid fills
        ' the rest of pnlDet.
        pnlDet.Controls.Add(rmvDetail)
        pnlDet.Controls.Add(pnlDetlook)
        ' pnlDet is added after the base list grid and search panel, so it docks first at the
        ' bottom of tabPage1 and dgvView fills the space above it.
        tabPage1.Controls.Add(pnlDet)
        AddHandler rmvDetail.DataError, AddressOf grdDataError
        AddHandler rmvDetail.RowPostPaint, AddressOf RowPostPaint
    End Sub

    Friend Overridable Function oChkData(ByVal grdRow As DataGridViewRow, ByVal chkFlag As String, Optional ByVal chkFlagNam As String = "") As Boolean
        ' The base accepts every row. A form that checks its lines overrides this.
        Return True
    End Function

    Friend Overridable Function getImpcond(ByVal intflag As Integer, Optional ByVal strSour As String = "", Optional ByVal strDest As String = "") As String
        Return ""
    End Function

    ''' <summary>Reads the voucher's lines (select selZD1 from DETTAB1) into D1; the grids get their columns the first time.</summary>
    Private Sub LoadLines(ByVal sysbh As String)
        For Each cmd In {adtEdit1.SelectCommand, adtEdit1.InsertCommand, adtEdit1.UpdateCommand, adtEdit1.DeleteCommand}
            If cmd IsNot Nothing Then cmd.Connection = pubConn
        Next
        ' BH in the lines table holds the voucher's SYSBH, so this selects the lines of one
        ' voucher.
        adtEdit1.SelectCommand.CommandText = "select " & selZD1 & " from " & myhashTab("DETTAB1").ToString.Trim & " where BH=?"
        adtEdit1.SelectCommand.Parameters.Clear()
        ' Val turns the text into a number, so "0" or empty text queries BH=0. The fill still
        ' gives D1 its columns when no row matches.
        adtEdit1.SelectCommand.Parameters.Add(New OleDbParameter With {.Value = Val(sysbh)})
        ' Clearing keeps the table and its columns, so grdEdit1's binding stays valid. Without it,
        ' the fill would add the new voucher's rows to the old ones.
        If DsMain.Tables.Contains(LinesTable) Then DsMain.Tables(LinesTable).Clear()
        adtEdit1.Fill(DsMain, LinesTable)
        ' No columns yet means this is the first load. Both grids are then laid out from their
        ' settings and grdEdit1 is bound once.
        If grdEdit1.Columns.Count = 0 Then
            initGridColumns(myhashTab("BH"), myhashTab("DGRDDET1"), grdEdit1, pubEmpNo, False, "(isshow=1)", False, False, True)
            initGridColumns(myhashTab("BH"), myhashTab("SEARCHTABNAM"), rmvDetail, pubEmpNo, True, "(isshow=1)", False, False, True)
            grdEdit1.DataSource = DsMain
            grdEdit1.DataMember = LinesTable
        End If
    End Sub

    ''' <summary>The list as ufrmTabOne reads it; the lines grid gets its columns once the form's oInitData has named it.</summary>
    Friend Overrides Function oInitData() As Boolean
        ' MyBase.oInitData runs FindData, which calls oInitData back; the finding flag there makes
        ' that inner call return at once. The lines are loaded with BH 0 only while grdEdit1 has
        ' no columns, so the grid is set up once, after the form has assigned grdEdit1.
        Dim found = MyBase.oInitData()
        If grdEdit1 IsNot Nothing AndAlso grdEdit1.Columns.Count = 0 Then LoadLines("0")
        Return found
    End Function

    Private Sub dgvView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvView.DoubleClick
        ' Reads the lines for the SYSBH in lbSysbh, which ufrmTabOne's own double-click handler
        ' sets from the list row.
        LoadLines(lbSysbh.Text)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        ' A new voucher starts with no lines. D1 must already exist, which LoadLines ensures.
        DsMain.Tables(LinesTable).Clear()
    End Sub

    ''' <summary>Writes the lines with the voucher's SYSBH in BH, then reads them back.</summary>
    Friend Overrides Function oSavData() As Boolean
        ' Commits the cell being edited into D1 before the rows are stamped and written.
        grdEdit1.EndEdit()
        For Each dr As DataRow In DsMain.Tables(LinesTable).Rows
            ' Deleted rows are skipped because their fields cannot be read or written. Every other
            ' row, new ones included, is tied to the current voucher.
            If dr.RowState <> DataRowState.Deleted Then dr("BH") = lbSysbh.Text
        Next
        ' Sends the inserts, updates and deletes through adtEdit1's own commands.
        adtEdit1.Update(DsMain, LinesTable)
        ' Rereads the lines so D1 holds what the database now has and no row is left pending.
        LoadLines(lbSysbh.Text)
        Return True
    End Function

    ''' <summary>Removes the voucher and its lines.</summary>
    Friend Overrides Function oDelData() As Boolean
        ' The lines go first, by BH, and then the master row.
        Dim cmd As New OleDbCommand("delete from " & myhashTab("DETTAB1").ToString.Trim & " where BH=?", pubConn)
        cmd.Parameters.Add(New OleDbParameter With {.Value = Val(lbSysbh.Text)})
        cmd.ExecuteNonQuery()
        ' Find works because FindData sets SYSBH as the master table's primary key.
        Dim dr = edtForm.Mainds.Tables(MastTab()).Rows.Find(lbSysbh.Text)
        If dr IsNot Nothing Then
            dr.Delete()
            edtForm.MainAdpt.Update(edtForm.Mainds, MastTab())
        End If
        DsMain.Tables(LinesTable).Clear()
        Return True
    End Function

    ''' <summary>The detail list: the lines of SEARCHTABNAM that BuildwheDet, Limitwhe and the extra condition select.</summary>
    Private Sub ShowDetail(ByVal extra As String, ByVal ParamArray values() As Object)
        oInitData()
        ' extra starts with " and", so it extends the condition, and its ? marks take values in
        ' order. For example, btnDetFind with month 3 passes the two dates and then 3 for YUES.
        Dim adt As New OleDbDataAdapter With {.SelectCommand = New OleDbCommand("select * from " & myhashTab("SEARCHTABNAM").ToString.Trim & " where " & edtForm.BuildwheDet & IIf(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe) & extra & " order by PZRQ,PZBH,XC", pubConn)}
        For Each v In values
            adt.SelectCommand.Parameters.Add(New OleDbParameter With {.Value = v})
        Next
        Dim tabNam = myhashTab("SEARCHTABNAM").ToString.Trim
        If DsMain.Tables.Contains(tabNam) Then DsMain.Tables(tabNam).Clear()
        adt.Fill(DsMain, tabNam)
        ' The grid is bound only on the first query; later ones refill the same table in place.
        If rmvDetail.DataSource Is Nothing Then
            rmvDetail.DataSource = DsMain
            rmvDetail.DataMember = tabNam
        End If
    End Sub

    ' The month picked in the list, or 0.
    Private Function PickedMonth() As Integer
        Return If(lvMonth.SelectedItems.Count = 0, 0, CInt(lvMonth.SelectedItems(0).Tag))
    End Function

    Private Sub btnDetFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetFind.Click
        ' The month narrows the date range only when 按月 is checked and a month is picked.
        ' Otherwise only the dates apply.
        If chkYue.Checked AndAlso PickedMonth() > 0 Then
            ShowDetail(" and PZRQ between ? and ? and YUES=?", DatDetCx1.Text, DatDetCx2.Text, PickedMonth())
        Else
            ShowDetail(" and PZRQ between ? and ?", DatDetCx1.Text, DatDetCx2.Text)
        End If
    End Sub

    Private Sub btnDetAdv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetAdv.Click
        ' No extra condition: only BuildwheDet and Limitwhe apply.
        ShowDetail("")
    End Sub

    Private Sub lvMonth_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lvMonth.Click
        ' A month click filters by YUES alone and ignores the date range and the checkbox. With
        ' nothing selected, PickedMonth gives 0 and the query asks for YUES=0.
        ShowDetail(" and YUES=?", PickedMonth())
    End Sub
End Class
