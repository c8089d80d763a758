Imports System.Data.OleDb
Imports MicoLibrary.sysUtils

''' <summary>备份与恢复: writes the database's tables to a file the user names, and reads them back from it.</summary>
Public Class ufrmXBak
    Inherits Form

    Friend WithEvents txtFile As New TextBox With {.Location = New Point(80, 20), .Width = 260}
    Friend WithEvents btnFile As New Button With {.Text = "...", .Location = New Point(345, 19), .Width = 30}
    Friend WithEvents btnBak As New Button With {.Text = "备份", .Location = New Point(110, 60)}
    Friend WithEvents btnRestore As New Button With {.Text = "恢复", .Location = New Point(210, 60)}

    Public Sub New()
        Text = readValue("备份与恢复", ShowTyp)
        ClientSize = New Size(400, 100)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Text = readValue("备份文件", ShowTyp), .Location = New Point(15, 23), .AutoSize = True})
        Controls.AddRange(New Control() {txtFile, btnFile, btnBak, btnRestore})
    End Sub

    Private Sub btnFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFile.Click
        ' The overwrite prompt is off, so the same box can name an existing file to restore as
        ' well as a new one for backup.
        Using dlg As New SaveFileDialog With {.Filter = "*.xml|*.xml", .OverwritePrompt = False}
            If dlg.ShowDialog() = DialogResult.OK Then txtFile.Text = dlg.FileName
        End Using
    End Sub

    ' The tables of the program's database.
    Private Function TableNames() As List(Of String)
        Dim names As New List(Of String)
        ' Lists the base tables of the connection's current database; views are left out.
        Using rd = New OleDbCommand("select table_name from information_schema.tables where table_schema=database() and table_type='BASE TABLE'", pubConn).ExecuteReader()
            While rd.Read()
                names.Add(rd.GetString(0))
            End While
        End Using
        Return names
    End Function

    Private Sub btnBak_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBak.Click
        If txtFile.Text.Trim = "" Then MsgBox(readValue("请输入备份文件！", ShowTyp)) : Exit Sub
        Dim ds As New DataSet("RALBETRA")
        For Each tableName In TableNames()
            Dim adt As New OleDbDataAdapter With {.SelectCommand = New OleDbCommand("select * from " & tableName, pubConn)}
            ' Each table fills a DataSet table of the same name.
            adt.Fill(ds, tableName)
        Next
        ' The schema is written with the data, so restoring reads back the column types and not
        ' just text.
        ds.WriteXml(txtFile.Text.Trim, XmlWriteMode.WriteSchema)
        MsgBox(readValue("备份完成！", ShowTyp))
    End Sub

    Private Sub btnRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestore.Click
        If Not IO.File.Exists(txtFile.Text.Trim) Then MsgBox(readValue("备份文件不存在！", ShowTyp)) : Exit Sub
        If MsgBox(readValue("恢复将覆盖现有数据，是否继续？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) <> MsgBoxResult.Yes Then Exit Sub
        Dim ds As New DataSet()
        ds.ReadXml(txtFile.Text.Trim, XmlReadMode.ReadSchema)
        For Each dt As DataTable In ds.Tables
            ' Each table in the file is emptied before its rows are inserted.
            ExecSQL("delete from " & dt.TableName, False, Nothing, True, pubComm2)
            Dim cols = dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)
            ' The insert has one ? per column, in column order, which matches the order of
            ' ItemArray below.
            Dim cmd As New OleDbCommand("insert into " & dt.TableName & " (" & String.Join(",", cols) & ") values (" & String.Join(",", cols.Select(Function(c) "?")) & ")", pubConn)
            For Each dr As DataRow In dt.Rows
                ' The parameters are rebuilt for each row on the same command.
                cmd.Parameters.Clear()
                For Each v In dr.ItemArray
                    cmd.Parameters.Add(New OleDbParameter With {.Value = v})
                Next
                cmd.ExecuteNonQuery()
            Next
        Next
        MsgBox(readValue("恢复完成！", ShowTyp))
    End Sub
End Class
