''' <summary>sysUtils' reads and writes against the test database, in the T-SQL forms the forms send.</summary>
Public Class DataTests
    <Fact>
    Public Sub ExecSQLWritesAQuotedValueThatGetFieldValueReadsBack()
        Ui.Run(Sub()
                   ' AddYh(…, 3) gives the quoted literal for a value holding an apostrophe and a
                   ' backslash; reading it back unchanged shows that neither is altered on the way
                   ' in.
                   ExecSQL("insert into tbsystyp (KIND,VAL) values (N'测试'," & AddYh("O'Neil\报销", 3) & ")", False, Nothing, True, pubComm2)
                   Assert.Equal("O'Neil\报销", getFieldValue("tbsystyp", "val", "where kind=N'测试'"))
                   Assert.Equal("张三", getFieldValue("employees", "員工姓名", "where 員工編號 like N" & FormatLike("001", 3)))
                   ' A query that matches no row gives an empty string.
                   Assert.Equal("", getFieldValue("employees", "員工姓名", "where 員工編號=N'none'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AReaderStaysOpenWhileOtherCommandsRun()
        Ui.Run(Sub()
                   Dim exps As New List(Of String)
                   ' pubRead1 stays open over the three 预算账期 rows while getFieldValue runs a
                   ' second query for each row, and each row gives 112.
                   ExecSQL("select VAL,MEMO,(case when isnull(SHOW,'')<>'' then isnull(SHOW,'') else '1' end) EXP from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
                   While pubRead1.Read
                       exps.Add(readValue(pubRead1.GetValue(2), ShowTyp) & getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"))
                   End While
                   Assert.Equal({"112", "112", "112"}, exps)
               End Sub)
    End Sub

    <Fact>
    Public Sub TSqlFormsAreRead()
        Ui.Run(Sub()
                   Assert.Equal("超预算提醒", getFieldValue("tbsystyp", "top 1 val", "where kind=N'预算控制方式' order by BH"))
                   Assert.Equal("2026", getFieldValue("tbcwparam", "convert(int,isnull(valnum,0))", "where namstr='ysnownian'"))
                   Assert.Equal("12", getFieldValue("tbcwparam", "cast(isnull(valnum,0) as varchar)", "where namstr='ysnowyue'"))
                   ' December 1 to December 3 is a difference of 2 days, plus 1 for the inclusive
                   ' count, which gives 3.
                   Assert.Equal("3", getFieldValue("tb", "round(cast(datediff(day,convert(datetime," & AddYh("2026-12-01", 3) & "),convert(datetime," & AddYh("2026-12-03", 3) & "))+1 as float),3)", ""))
                   Assert.Equal("壹仟贰佰叁拾肆元伍角陆分", getFieldValue("TB", "dbo.castMoney(1234.56)", ""))
                   Assert.Equal("壹拾万零伍佰元整", getFieldValue("TB", "dbo.castMoney(100500)", ""))
               End Sub)
    End Sub

    <Fact>
    Public Sub GetFieldValuesFillsTheListAndTheHash()
        Ui.Run(Sub()
                   Dim combo As New ComboBox
                   combo.Items.Add("old")
                   ' The combo's old item is gone afterwards, so getFieldValues replaces the list;
                   ' the hash is keyed from 1, so key 2 holds the second value.
                   getFieldValues("tbsystyp", "val", "where kind=N'预算控制方式'", True, pubTempHash2, combo)
                   Assert.Equal({"超预算提醒", "超预算拒绝"}, combo.Items.Cast(Of String).ToArray())
                   Assert.Equal("超预算拒绝", pubTempHash2(2))
               End Sub)
    End Sub
End Class
