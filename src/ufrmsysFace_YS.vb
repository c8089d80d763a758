' Serves as a launch panel that fills a report list with five fixed rows and opens other forms
' from buttons or from double-clicked rows. Each row's last cell and each menu button's Tag carry
' a code. btn_Click and lvReport_DoubleClick send that code through getFieldValue against
' tbsysmenusub to get a form name. They then ask the active ufrmMain to show "RALBETRA." plus that
' name, so both paths need the main form to be the active form. Three buttons check pubEmpTrant
' before opening a modal dialog. Other buttons pass a fixed target to Process.Start, open the
' password or lock dialogs, or restart the application.
Imports System.Data.SqlClient
Imports MicoLibrary.sysUtils

Public Class ufrmsysFace_YS

    ''' <summary>
    ''' Clears the list before adding rows, so it always holds exactly these five rows. Each row
    ''' gets a row number as its text and then six subitems. Every cell goes through readValue with
    ''' ShowTyp and is drawn black on the list's own background and font.
    ''' </summary>
    Private Sub ufrmsysFace_YS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim item As ListViewItem
        Dim subItem As ListViewItem.ListViewSubItem
        lvReport.Items.Clear()
        item = lvReport.Items.Add("")
        ' Index is zero-based and the Integer sum is implicitly converted to text, so the first
        ' row added (Index 0) shows "1" and the fifth shows "5".
        item.Text = item.Index + 1
        subItem = item.SubItems.Add(readValue("预算状况", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("针对费用科目和报销部门(按预算期划分)", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("内置", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("双击", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("2012-01-01", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        ' This code is the sixth subitem, so it sits at SubItems(6) (index 0 is the row number).
        ' lvReport_DoubleClick reads it from that position, so adding or reordering columns
        ' changes which value is looked up.
        subItem = item.SubItems.Add(readValue("250040", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)


        item = lvReport.Items.Add("")
        item.Text = item.Index + 1
        subItem = item.SubItems.Add(readValue("预算总表", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("只针对费用科目(按预算期划分)", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("内置", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("双击", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("2012-01-01", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("250050", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)


        item = lvReport.Items.Add("")
        item.Text = item.Index + 1
        subItem = item.SubItems.Add(readValue("报销状况", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("针对费用科目和报销部门(按月份划分)", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("内置", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("双击", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("2012-01-01", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("250080", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)


        item = lvReport.Items.Add("")
        item.Text = item.Index + 1
        subItem = item.SubItems.Add(readValue("报销总表", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("只针对费用科目(按月份划分)", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("内置", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("双击", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("2012-01-01", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("250070", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)


        item = lvReport.Items.Add("")
        item.Text = item.Index + 1
        subItem = item.SubItems.Add(readValue("报销明细表", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("费用报销明细", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("内置", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("双击", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("2012-01-01", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)
        subItem = item.SubItems.Add(readValue("250060", ShowTyp), Color.Black, lvReport.BackColor, lvReport.Font)


    End Sub

    Private Sub tvMain_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

    End Sub

    Private Sub btnJC_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lvFunc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lvFunc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Return Then
            lvFunc_DoubleClick(sender, Nothing)
        End If
    End Sub

    Private Sub btn_1JC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_1JC.Click
        pnlClient.Focus()
        ' Each of these handlers hands a fixed target string to Process.Start, which opens it with
        ' whatever handler the shell associates with that scheme; the returned process is not
        ' used.
        System.Diagnostics.Process.Start("http://download.example/tutorial/jc_yusuan.rar")
    End Sub

    Private Sub btn_1TB_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        pnlClient.Focus()
        System.Diagnostics.Process.Start("http://shop.example")
    End Sub

    Private Sub btn_1LRF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_1LRF.Click
        pnlClient.Focus()
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub btn_1QQ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_1QQ.Click
        pnlClient.Focus()
        System.Diagnostics.Process.Start("tencent://Message/?menu=yes&exe=&uin=10000")
    End Sub

    Private Sub btn_1CS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_1CS.Click
        pnlClient.Focus()
        System.Diagnostics.Process.Start("http://www.china-acc.net")
    End Sub

    ''' <summary>
    ''' One handler serves all eight menu buttons; what differs between them is only the code stored
    ''' in each button's Tag.
    ''' </summary>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn43_YSTZ.Click, btn42_YMJZ.Click, btn41_BXD.Click, btn32_YSBZ.Click, btn31_KM.Click, btn22_RY.Click, btn21_BM.Click, btnCCSQD.Click
        Dim sfrmNam As String
        Dim frmFms As System.Windows.Forms.Form
        pnlClient.Focus()
        ' Captured before any check because ShowForm below needs the active form. It is cast to
        ' ufrmMain, so this handler only works while the main form is the active one.
        frmFms = Form.ActiveForm
        ' Compares the exact runtime type name, so a control of a class derived from Button would
        ' also stop here.
        If sender.GetType.Name <> "Button" Then
            Exit Sub
        End If
        ' The Tag is appended directly to the filter text: a Tag of "250040" gives "where
        ' event=0250040", and an empty Tag gives "where event=0".
        sfrmNam = getFieldValue("tbsysmenusub", "frmnam", "where event=0" & readValue(sender.Tag, ""))

        ' A lookup that yields only whitespace is treated as an unknown code, and the user gets an
        ' error message instead of a form.
        If sfrmNam.Trim() = "" Then
            MsgBox(readValue("执行功能时出错！", ShowTyp))
        Else
            ' The form name is qualified with the "RALBETRA." prefix, and the same Tag code is
            ' passed along with it.
            CType(frmFms, ufrmMain).ShowForm(frmFms, "RALBETRA." & sfrmNam, readValue(sender.Tag, ""))
        End If
    End Sub

    Private Sub btn61_BF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn61_BF.Click
        pnlClient.Focus()
        ' Any value other than "1", including an empty one, shows the administrator-only message
        ' and stops before the dialog is created.
        If pubEmpTrant <> "1" Then
            MsgBox(readValue("此项操作只有管理员才可以操作！管理员:SYS01", ShowTyp))
            Exit Sub
        End If
        ' ShowDialog blocks this form until the dialog closes.
        Dim frmNew = New RALBETRA.ufrmXBak
        frmNew.ShowDialog()
    End Sub

    Private Sub btn11_CSH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn11_CSH.Click
        pnlClient.Focus()
        If pubEmpTrant <> "1" Then
            MsgBox(readValue("此项操作只有管理员才可以操作！管理员:SYS01", ShowTyp))
            Exit Sub
        End If
        Dim frmNew = New RALBETRA.ufrmXCsh
        frmNew.ShowDialog()
    End Sub

    Private Sub btn12_YSCS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn12_YSCS.Click
        pnlClient.Focus()
        If pubEmpTrant <> "1" Then
            MsgBox(readValue("此项操作只有管理员才可以操作！管理员:SYS01", ShowTyp))
            Exit Sub
        End If
        Dim frmNew = New RALBETRA.ufrmCwParam
        frmNew.ShowDialog()
    End Sub

    Private Sub lvReport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvReport.DoubleClick
        Dim frmFms As System.Windows.Forms.Form
        Dim sfrmNam As String
        pnlClient.Focus()
        frmFms = Form.ActiveForm
        If lvReport.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        ' Writes the selected row's code into the list view's own Tag. This lets the lookup below
        ' read sender.Tag exactly as btn_Click does. For the first row, SubItems(6) holds
        ' "250040".
        sender.tag = readValue(lvReport.SelectedItems(0).SubItems(6).Text, "")
        sfrmNam = getFieldValue("tbsysmenusub", "frmnam", "where event=0" & readValue(sender.Tag, ""))
        If sfrmNam.Trim() = "" Then
            MsgBox(readValue("执行功能时出错！", ShowTyp))
        Else
            CType(frmFms, ufrmMain).ShowForm(frmFms, "RALBETRA." & sfrmNam, readValue(sender.Tag, ""))
        End If
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModpwd.Click
        Dim frmNew = New RALBETRA.ufrmXPwd
        frmNew.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwich.Click
        ' Application.Restart shuts down the running application and starts a new instance, so any
        ' unsaved state in open forms is lost.
        Application.Restart()
    End Sub

    Private Sub btnLck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLck.Click
        Dim frmNew = New RALBETRA.ufrmXLck
        frmNew.ShowDialog()
    End Sub
End Class
