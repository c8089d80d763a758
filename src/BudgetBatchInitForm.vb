' Batch-initialises budgets, trading values with its opener through the shared pubStrTmp1-3
' fields. Load takes the budget subject from pubStrTmp1 and the preset control method from
' pubStrTmp2, then Shown clears all three. The form's Tag selects department, employee or custom
' mode. Save writes amount, spending principle and control method back into pubStrTmp1-3.
Imports MicoLibrary
Public Class BudgetBatchInitForm

    Private Sub BudgetBatchInitForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '----部门挑选范围----
        Me.DepartmentEmployeeBox.Visible = False

        '----预算科目----
        Me.txtYSKM.Text = pubStrTmp1

        ' Tag "dept" or "emp" fixes the whole set of targets; any other Tag means the targets are
        ' picked by hand.
        If readValue(Me.Tag, "") = "dept" Then
            '--部门预算--
            Me.btnSav.Text = readValue("保存", ShowTyp)
            Me.txtYSBM.Text = readValue("全体部门", ShowTyp)
            Me.lbTitle.Text = readValue("批量初始化部门预算", ShowTyp)
        ElseIf readValue(Me.Tag, "") = "emp" Then
            '--个人预算--
            Me.btnSav.Text = readValue("保存", ShowTyp)
            Me.txtYSBM.Text = readValue("全体员工", ShowTyp)
            Me.lbTitle.Text = readValue("批量初始化个人预算", ShowTyp)
        Else
            Me.btnSav.Text = readValue("挑选预算对象", ShowTyp)
            Me.txtYSBM.Text = readValue("自定义", ShowTyp)
            Me.lbTitle.Text = readValue("批量初始化部门(或个体)预算", ShowTyp)
            Me.DepartmentEmployeeBox.Visible = True
        End If

        '----预算支出原则----
        getFieldValues("tbsystyp", "val", "where kind=N'预算支出原则'", True, pubTempHash2, SpendingPrincipleCombo)
        '----预算控制方式----
        getFieldValues("tbsystyp", "val", "where kind=N'预算控制方式'", True, pubTempHash2, ControlMethodCombo)
        Me.ControlMethodCombo.SelectedIndex = ControlMethodCombo.Items.IndexOf(pubStrTmp2)
        ' Picks the first spending principle when the list has items; an empty list keeps its
        ' current index.
        Me.SpendingPrincipleCombo.SelectedIndex = (IIf(SpendingPrincipleCombo.Items.Count > 0, 0, SpendingPrincipleCombo.SelectedIndex))
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSav.Click
        '----输出数据----
        pubStrTmp1 = IIf(Me.txtYSJE.Text = "", 0, Me.txtYSJE.Text.Trim)
        pubStrTmp2 = Me.SpendingPrincipleCombo.Text
        pubStrTmp3 = Me.ControlMethodCombo.Text

        '----在部门预算或个人时不使用该对象----
        If readValue(Me.Tag, "") <> "dept" And readValue(Me.Tag, "") <> "emp" And Me.DepartmentEmployeeBox.Visible Then
            ' In custom mode the chosen targets replace the form's Tag, so they leave the form
            ' through Tag.
            Me.Tag = Me.DepartmentEmployeeBox.Tag
        End If
        Me.Close()
    End Sub

    Private Sub BudgetBatchInitForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Must run before the clearing below, while pubStrTmp2 still holds the preset control
        ' method.
        Me.ControlMethodCombo.SelectedIndex = ControlMethodCombo.Items.IndexOf(pubStrTmp2)
        pubStrTmp1 = ""
        pubStrTmp2 = ""
        pubStrTmp3 = ""
    End Sub

    Private Sub DepartmentEmployeeBox_Click(sender As Object, e As EventArgs) Handles DepartmentEmployeeBox.Click
        pubStrTmp1 = ""
        pubStrTmp2 = ""
        ' The tree dialog receives "vdepartments" through pubStrTmp3 and answers through
        ' pubStrTmp1 and pubStrTmp3.
        pubStrTmp3 = "vdepartments"
        Dim dlg As New ufrmTreedlg
        dlg.ShowDialog()
        dlg.Dispose()
        ' If pubStrTmp1 is still empty after the dialog, the earlier choice stays.
        If pubStrTmp1 <> "" Then
            Me.DepartmentEmployeeBox.Tag = pubStrTmp1
            Me.DepartmentEmployeeBox.Text = pubStrTmp3
        End If
        ' Emptied again, so that a close without saving still returns empty values.
        pubStrTmp1 = "" : pubStrTmp2 = "" : pubStrTmp3 = ""
    End Sub
End Class
