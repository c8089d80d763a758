Imports System.Configuration
Imports System.Data.OleDb

Namespace Global.MicoLibrary

    ''' <summary>
    ''' The shared state and data helpers of the forms: the connection, the two shared commands and
    ''' readers, the signed-in user and the values that pickers and dialogs hand back.
    ''' </summary>
    Public Module sysUtils
        Public pubConn As OleDbConnection
        Public pubComm1 As OleDbCommand
        Public pubComm2 As OleDbCommand
        Public pubRead1 As OleDbDataReader
        Public pubRead2 As OleDbDataReader
        Public pubStrTmp1 As String = ""
        Public pubStrTmp2 As String = ""
        Public pubStrTmp3 As String = ""
        ' Rows and values handed back by the pickers, keyed 1..n.
        Public pubTempHash2 As New Hashtable
        ' Values shared with the reports (prtp1..3).
        Public pubShareHash As New Hashtable
        Public pubEmpNo As String = ""
        Public pubEmpNam As String = ""
        Public pubEmpTrant As String = ""
        Public pubDepNo As String = ""
        Public pubDepNam As String = ""
        ' How shown text is converted; empty shows it as stored.
        Public ShowTyp As String = ""

        ''' <summary>The connection string: the environment variable RALBETRA_CONN, else the program's setting.</summary>
        Public Function ConnString() As String
            Dim env = Environment.GetEnvironmentVariable("RALBETRA_CONN")
            If Not String.IsNullOrEmpty(env) Then Return env
            Return ConfigurationManager.ConnectionStrings("RALBETRA").ConnectionString
        End Function

        ''' <summary>Opens pubConn and the two shared commands on it.</summary>
        Public Sub OpenConn()
            pubConn = New OleDbConnection(ConnString())
            pubConn.Open()
            pubComm1 = New OleDbCommand("", pubConn)
            pubComm2 = New OleDbCommand("", pubConn)
        End Sub

        ''' <summary>The value, or the default where it is Nothing or null.</summary>
        Public Function readValue(ByVal value As Object, Optional ByVal defValue As Object = "") As String
            If value Is Nothing OrElse IsDBNull(value) Then Return CStr(defValue)
            Return value.ToString()
        End Function

        ''' <summary>The text as an SQL string literal (kind 3: single quotes).</summary>
        Public Function AddYh(ByVal text As String, Optional ByVal kind As Integer = 3) As String
            Return "'" & readValue(text).Replace("'", "''") & "'"
        End Function

        ''' <summary>The text as an SQL literal for like: anywhere in the value.</summary>
        Public Function FormatLike(ByVal text As String, Optional ByVal kind As Integer = 3) As String
            Return AddYh("%" & readValue(text) & "%", kind)
        End Function

        Public Function returnStr(ByVal condition As Boolean, ByVal trueStr As String, ByVal falseStr As String) As String
            Return If(condition, trueStr, falseStr)
        End Function

        ''' <summary>Runs the statement on the command (or a new one); a query leaves its reader in reader.</summary>
        Public Function ExecSQL(ByVal sql As String, ByVal isQuery As Boolean, ByRef reader As OleDbDataReader, ByVal closeReader As Boolean, ByVal command As OleDbCommand) As Boolean
            If closeReader AndAlso reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
            If command Is Nothing Then command = New OleDbCommand("", pubConn)
            command.CommandText = sql
            command.Parameters.Clear()
            If isQuery Then
                reader = command.ExecuteReader()
            Else
                command.ExecuteNonQuery()
            End If
            Return True
        End Function

        ''' <summary>The first value of "select field from table where", or "" when there is none.</summary>
        Public Function getFieldValue(ByVal table As String, ByVal field As String, ByVal where As String) As String
            Dim cmd As New OleDbCommand("select " & field & " from " & table & " " & where, pubConn)
            Return readValue(cmd.ExecuteScalar(), "")
        End Function

        ''' <summary>Lists the values of the field into the combo box and the hash (keyed 1..n).</summary>
        Public Sub getFieldValues(ByVal table As String, ByVal field As String, ByVal where As String, ByVal clear As Boolean, ByVal hash As Hashtable, ByVal combo As ComboBox)
            If clear Then
                hash.Clear()
                combo.Items.Clear()
            End If
            Using reader = New OleDbCommand("select " & field & " from " & table & " " & where, pubConn).ExecuteReader()
                While reader.Read()
                    hash(hash.Count + 1) = readValue(reader.GetValue(0), ShowTyp)
                    combo.Items.Add(readValue(reader.GetValue(0), ShowTyp))
                End While
            End Using
        End Sub

        ''' <summary>Closes the shared readers and gives the form its cursor back.</summary>
        Public Sub closeAll(ByVal frm As Form)
            If pubRead1 IsNot Nothing AndAlso Not pubRead1.IsClosed Then pubRead1.Close()
            If pubRead2 IsNot Nothing AndAlso Not pubRead2.IsClosed Then pubRead2.Close()
            frm.Cursor = Cursors.Default
        End Sub

        ''' <summary>Shows the wait cursor on the form until closeAll.</summary>
        Public Sub showCursor(ByVal frm As Form)
            frm.Cursor = Cursors.WaitCursor
        End Sub

        ''' <summary>Shows a calendar under the text box and returns at once; the day picked goes into the text box as yyyy-MM-dd.</summary>
        Public Sub showDat(ByVal txt As TextBox)
            Dim frm As New Form With {.Text = readValue("选择日期", ShowTyp), .FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.Manual, .Location = txt.PointToScreen(New Point(0, txt.Height)), .ShowInTaskbar = False, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
            ' Mono's MonthCalendar draws its day numbers only at some font sizes: not at the default 8.25 pt, at 8 pt.
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1, .Font = New Font(Control.DefaultFont.FontFamily, 8)}
            Dim dat As Date
            If Date.TryParse(txt.Text, dat) Then cal.SetDate(dat)
            AddHandler cal.DateSelected, Sub(sender, e)
                                             txt.Text = e.Start.ToString("yyyy-MM-dd")
                                             frm.Close()
                                         End Sub
            frm.Controls.Add(cal)
            frm.Show(txt.TopLevelControl)
        End Sub

        ''' <summary>Adds the nodes "[code]name" of the view's rows whose PREID is preId, their SYSID in Tag.</summary>
        Public Sub ReadNode(ByVal nodes As TreeNodeCollection, ByVal preId As Long, ByVal view As String, ByVal where As String)
            Dim cmd As New OleDbCommand("select SYSID,STRBH,STRNAM from " & view & " where PREID=?" & IIf(where = "", "", " and " & where) & " order by STRBH", pubConn)
            cmd.Parameters.Add(New OleDbParameter With {.Value = preId})
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    nodes.Add(New TreeNode("[" & readValue(rd.GetValue(1)) & "]" & readValue(rd.GetValue(2), ShowTyp)) With {.Tag = readValue(rd.GetValue(0))})
                End While
            End Using
        End Sub

        ''' <summary>Adds the children of every node, down the whole tree.</summary>
        Public Sub ReadChild(ByVal nodes As TreeNodeCollection, ByVal level As Integer, ByVal view As String)
            For Each node As TreeNode In nodes
                ReadNode(node.Nodes, CLng(node.Tag), view, "")
                ReadChild(node.Nodes, level + 1, view)
            Next
        End Sub

        ''' <summary>Numbers the grid's rows in their headers.</summary>
        Public Sub RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
            Dim grid = CType(sender, DataGridView)
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), grid.RowHeadersDefaultCellStyle.Font, New Rectangle(e.RowBounds.Left, e.RowBounds.Top, grid.RowHeadersWidth, e.RowBounds.Height), grid.RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
        End Sub

        ''' <summary>
        ''' The grid's columns from the column definitions (tbsysgrid) of the form's BH and the grid's
        ''' table, in their order: text, check-box (CHK) or combo-box (CMB) columns bound by name.
        ''' </summary>
        Public Sub initGridColumns(ByVal bh As String, ByVal tabNam As String, ByVal grid As DataGridView, ByVal empNo As String, ByVal readOnlyGrid As Boolean, ByVal where As String, ByVal allowAdd As Boolean, ByVal allowDelete As Boolean, ByVal clearColumns As Boolean)
            If clearColumns Then grid.Columns.Clear()
            grid.AutoGenerateColumns = False
            grid.ReadOnly = readOnlyGrid
            grid.AllowUserToAddRows = allowAdd
            grid.AllowUserToDeleteRows = allowDelete
            Dim cmd As New OleDbCommand("select COLNAM,CAPTION,COLTYP,WIDTH,ISEDIT from tbsysgrid where BH=? and TABNAM=?" & IIf(where = "", "", " and " & where) & " order by PX", pubConn)
            cmd.Parameters.Add(New OleDbParameter With {.Value = bh})
            cmd.Parameters.Add(New OleDbParameter With {.Value = tabNam})
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim col As DataGridViewColumn
                    Select Case readValue(rd.GetValue(2)).ToUpper
                        Case "CHK" : col = New DataGridViewCheckBoxColumn
                        Case "CMB" : col = New DataGridViewComboBoxColumn With {.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
                        Case Else : col = New DataGridViewTextBoxColumn
                    End Select
                    col.Name = readValue(rd.GetValue(0))
                    col.DataPropertyName = col.Name
                    col.HeaderText = readValue(rd.GetValue(1), ShowTyp)
                    col.Width = CInt(Val(readValue(rd.GetValue(3), "80")))
                    col.ReadOnly = readValue(rd.GetValue(4)) <> "True"
                    grid.Columns.Add(col)
                End While
            End Using
        End Sub

        ''' <summary>Amounts show with two decimals.</summary>
        Public Sub CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            If TypeOf e.Value Is Decimal OrElse TypeOf e.Value Is Double Then
                e.Value = CDec(e.Value).ToString("0.00")
                e.FormattingApplied = True
            End If
        End Sub

        ''' <summary>A right click makes the cell under the mouse current, for the context menu.</summary>
        Public Sub GridMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim grid = CType(sender, DataGridView)
            Dim hit = grid.HitTest(e.X, e.Y)
            If e.Button = MouseButtons.Right AndAlso hit.RowIndex >= 0 AndAlso hit.ColumnIndex >= 0 Then grid.CurrentCell = grid.Rows(hit.RowIndex).Cells(hit.ColumnIndex)
        End Sub

        ''' <summary>A value the grid cannot show or take stays out, without an error window.</summary>
        Public Sub grdDataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub
    End Module

End Namespace
