Imports RALBETRA

''' <summary>The home page's reports, opened by a double-click on their rows.</summary>
Public Class ReportTests
    ' A subject with budgets this year (1000, 500) and last year (900); this month a posted line
    ' of 200 and a booked one of 100 on 财务部; last month a posted line of 150.
    Private Shared made As Boolean

    Private Shared Sub MakeFigures()
        ' The figures go into the database once per run, by whichever report test comes first.
        ' Later tests reuse them, so the sums below count each voucher once.
        If made Then Exit Sub
        made = True
        ExpenseTests.MakeBudget(801, "R801")
        ' Last year's item of 900, for the same subject and department.
        ExecSQL("insert into tbyssysxm (EXP3,DAT07N,ISQMTH,KMBH,KMMC,DWRATE,DAT02,DAT11,DAT12,SHJG) values (801,1,1,'01',N'财务部',2025,900,0,0,1)", False, Nothing, True, pubComm2)
        ' Each voucher is a header plus one detail line carrying amount, on subject 801 and 财务部. A
        ' posting name is set only on posted vouchers.
        Dim voucher = Sub(sysbh As Integer, month As Integer, amount As Integer, posted As Boolean)
                          ExecSQL("insert into tbyssyspz (SYSBH,PZBH,PZZ,PZRQ,YER,YUE,YERS,YUES) values (" & sysbh & ",'R" & sysbh & "','Z','2026-" & month & "-01','2026','" & month & "',2026," & month & ")", False, Nothing, True, pubComm2)
                          ExecSQL("insert into tbyssyspzd (BH,KMID,KMBH,KMMC,KHID,KHBH,KHJC,E4,DW,DFE,JFE,ZY) values (" & sysbh & ",801,'R801',N'测试R801',1,'01',N'财务部','T','2026'," & amount & ",0,N'差旅费报销')", False, Nothing, True, pubComm2)
                          If posted Then ExecSQL("update tbyssyspz set GZNAM=N'管理员' where SYSBH=" & sysbh, False, Nothing, True, pubComm2)
                      End Sub
        ' Month 12 is this month and 11 is last month. This month has 200 posted and 100 booked;
        ' last month has 150 posted.
        voucher(8011, 12, 200, True)
        voucher(8012, 12, 100, False)
        voucher(8013, 11, 150, True)
    End Sub

    ' Double-clicks the report row of the event and returns its grid.
    Private Shared Function ReportGrid(ByVal eventCode As String) As ufrmRepOne.RowMergeView
        MakeFigures()
        SignIn("SYS01", "admin")
        Dim home = OpenHome()
        home.lvReport.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(6).Text = eventCode).Selected = True
        ' The main window is activated and the double-click raised directly. DoEvents lets the
        ' report form open before its grid is looked up.
        Activate(home.MdiParent)
        Raise(home.lvReport, "OnDoubleClick", EventArgs.Empty)
        Application.DoEvents()
        ' The newest child of the main window is the report just opened, and it holds exactly one
        ' dgvView.
        Return CType(home.MdiParent.MdiChildren.Last().Controls.Find("dgvView", True).Single(), ufrmRepOne.RowMergeView)
    End Function

    ' The grouped report's row of the category (merged) and the item.
    Private Shared Function Report(ByVal eventCode As String, ByVal km As String, ByVal kmmc As String) As DataRowView
        Dim grid = ReportGrid(eventCode)
        ' Grouped reports merge the category column, col1.
        Assert.True(grid.isMergeModel)
        Assert.Contains("col1", grid.MergeColumnNames)
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView)).First(Function(r) CStr(r("KM")) = km AndAlso CStr(r("KMMC")) = kmmc)
    End Function

    Private Shared Function Figures(ByVal row As DataRowView, ByVal ParamArray columns() As String) As String
        ' The format 0.## drops trailing zeros, so a stored 1000.0000 reads as 1000.
        Return String.Join("|", columns.Select(Function(c) CDec(row(c)).ToString("0.##")))
    End Function

    <Fact>
    Public Sub BudgetStatusShowsThisAndLastPeriodsByObject()
        Ui.Run(Sub()
                   Dim row = Report("250040", "测试R801", "财务部")
                   ' Worked: budget 1000. Spent 350 is this month's posted 200 plus last month's
                   ' 150. Unposted is 100. Balance 650 = 1000 - 350. Last year's 900, with nothing
                   ' spent, leaves 900.
                   Assert.Equal("1000|0|350|100|650|900|0|0|900", Figures(row, "DAT02", "DAT11", "DAT12", "WGZJE", "DAT92", "DAT01", "DAT13", "DAT14", "DAT91"))
               End Sub)
    End Sub

    <Fact>
    Public Sub BudgetTotalShowsTheSubjectUnderItsCategory()
        Ui.Run(Sub()
                   Dim row = Report("250050", "办公费", "测试R801")
                   ' Under the category both budgets add up: 1500 = 1000 + 500, and less the 350
                   ' spent this leaves 1150.
                   Assert.Equal("1500|350|1150", Figures(row, "DAT02", "DAT12", "DAT92"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReimbursementStatusComparesTheMonths()
        Ui.Run(Sub()
                   Dim row = Report("250080", "测试R801", "财务部")
                   ' 300 is this month's 200 and 100 together, posted or not. 150 is last month's
                   ' line.
                   Assert.Equal("300|150|0|100", Figures(row, "DAT31", "DAT32", "DAT33", "DATH"))
                   Assert.True(IsDBNull(row("DATT")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReimbursementTotalAndDetailListTheVouchers()
        Ui.Run(Sub()
                   Assert.Equal("300|150", Figures(Report("250070", "办公费", "测试R801"), "DAT31", "DAT32"))
                   Dim lines = ReportGrid("250060").Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("单据号").Value).StartsWith("R801")).ToList()
                   ' The detail lists the three lines with last month's first: 150, then 200 and
                   ' 100.
                   Assert.Equal("150|200|100", String.Join("|", lines.Select(Function(r) CDec(r.Cells("报销金额").Value).ToString("0"))))
               End Sub)
    End Sub
End Class
