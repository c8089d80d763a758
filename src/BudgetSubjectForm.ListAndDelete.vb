' Implements the add, refresh, print, delete and initialise hooks that the inherited tab form
' calls for this form. Adding fills defaults, stamps the current user and time and selects
' starting choices in the lists. Deleting runs a SQL delete, then removes the matching row from
' the master table in edtForm.Mainds and writes it back through edtForm.MainAdpt. Initialising
' binds edtForm to this form's adapter, dataset and controls and builds its filter and sort text
' from the search box, the tree selection and the date range.
Imports System.Drawing.Image
Imports System
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports MicoLibrary

Partial Public Class BudgetSubjectForm
    Inherits ufrmTabOne

    Friend Overrides Function oAddData() As Boolean
        ' A new code is generated only when the AUTOBH setting is "1"; otherwise the code box
        ' keeps whatever it holds.
        If myhashTab("AUTOBH") = "1" Then SubjectCodeText.Text = edtForm.GetNewNO(4)
        TextBox38.Text = pubEmpNo

        TextBox37.Text = pubEmpNam
        TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim

        ' Index 1 is chosen only when the list has at least two items; with fewer, the current
        ' selection stays.
        ControlMethodCombo.SelectedIndex = IIf(ControlMethodCombo.Items.Count > 1, 1, ControlMethodCombo.SelectedIndex)
        ProgressCodeCombo.SelectedIndex = 0
        BalanceDirectionCombo.SelectedIndex = 0
        BudgetMethodCombo.SelectedIndex = 0
        txtEXP3.Text = 0
        txtDAT01.Text = 0
        txtDAT02.Text = 0
        txtDAT05.Text = 0
        ' The first item is chosen only when nothing is selected and the list has items, so an
        ' existing choice is kept.
        BudgetPeriodNameCombo.SelectedIndex = IIf((BudgetPeriodNameCombo.SelectedIndex < 0 And BudgetPeriodNameCombo.Items.Count > 0), 0, BudgetPeriodNameCombo.SelectedIndex)
        ' The handlers are called directly because assigning an unchanged SelectedIndex raises no
        ' change event, so their dependent updates would otherwise be skipped.
        cmbHSWBMC_SelectedIndexChanged(BudgetPeriodNameCombo, Nothing)
        cmbTYPNAM.SelectedIndex = IIf((cmbTYPNAM.SelectedIndex < 0 And cmbTYPNAM.Items.Count > 0), 0, cmbTYPNAM.SelectedIndex)
        cmbTYPNAM_SelectedIndexChanged(cmbTYPNAM, Nothing)
        cmbYEFX_SelectedIndexChanged(BalanceDirectionCombo, Nothing)
        SubjectCodeText.Focus()
        Return True

    End Function


    Friend Overrides Function oRefresh() As Boolean
        BudgetSubjectForm_Load(Nothing, Nothing)
        Return True
    End Function

    Friend Overrides Function oPrtData(Optional ByVal intStart As Int32 = 10) As Boolean
        Return True
    End Function

    Friend Overrides Function oDelData() As Boolean
        Dim drFind As DataRow

        Try

            ' Any text that is not all digits, including text with spaces, ends the delete with
            ' False before SQL runs. Empty text still matches.
            If Not Regex.IsMatch(lbSysbh.Text, "^[0-9]*$") Then Return False
            sysUtils.ExecSQL("delete from tbyssysxm where isnull(exp3,0)=0" & lbSysbh.Text, False, Nothing, True, pubComm2)

        Catch e As Exception

            Return False
        End Try
        ' Rows.Find looks the row up by the table's primary key, so the master table needs one.
        drFind = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        If Not drFind Is Nothing Then
            drFind.Delete()
            edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))
            ' AcceptChanges runs after the adapter update so the deleted row leaves the table.
            edtForm.Mainds.Tables.Item(myhashTab("MASTTAB")).AcceptChanges()

            dgvView.Refresh()
            dgvView.Update()

            SysbhClick(lbSysbh, Nothing)

            Return True
        Else
            ' The selection handler also runs when no row was found, so the form reloads the same
            ' key either way.
            SysbhClick(lbSysbh, Nothing)
            Return False
        End If


    End Function


    Friend Overrides Function oInitData() As Boolean

        edtForm.FormKind = 1
        edtForm.MultiChkBox = False
        edtForm.StrbhControl = SubjectCodeText
        edtForm.EditContain1 = tabData
        edtForm.EditContain2 = TabPage2
        edtForm.EditContain3 = pnlCheck
        edtForm.PrintRepName = ""
        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain
        edtForm.Mainsel = "*"
        edtForm.HJ1_Stat = ReviewStatusText
        edtForm.HJ1_User = txtSHGH
        edtForm.HJ1_Date = txtSHDAT
        Dim str1 As String
        Dim I As Int32
        str1 = ""
        ' Starting the filter with "(1=1)" lets each later condition be added with " and "
        ' whatever came before.
        edtForm.Buildwhe = "(1=1)"
        If MyBase.TextBox1.Text.Trim <> "" Then
            str1 = str1 & returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & MyBase.TextBox1.Text.Trim & "%", 3) & ")", "")
            str1 = str1 & returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & MyBase.TextBox1.Text.Trim & "%", 3) & ")", "")
            str1 = str1 & returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & MyBase.TextBox1.Text.Trim & "%", 3) & ")", "")
            str1 = str1 & returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & MyBase.TextBox1.Text.Trim & "%", 3) & ")", "")
            str1 = str1 & returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & MyBase.TextBox1.Text.Trim & "%", 3) & ")", "")
            ' Removes the leading " or" of the first clause: " or (A like N'%x%') or (B ...)"
            ' becomes " (A like N'%x%') or (B ...)".
            If str1.Trim <> "" Then str1 = str1.Substring(3, str1.Length - 3)
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(str1.Trim = "", "", " and (" & str1 & ")")
        If Not tvData.SelectedNode Is Nothing Then
            ' Only a leaf node filters by type. For node text "[01]Name", IndexOf gives 3 and
            ' Substring(1, 2) gives "01". Text without a "]" after its first character makes
            ' Substring throw.
            If tvData.SelectedNode.Nodes.Count = 0 Then
                I = tvData.SelectedNode.Text.IndexOf("]")
                str1 = tvData.SelectedNode.Text.Substring(1, I - 1).Trim
                edtForm.Buildwhe = edtForm.Buildwhe & " and (TYPBH=N" & AddYh(str1, 3) & ")"
            End If

        End If
        'chkDat
        str1 = ""
        ' The date range applies only when the box is ticked and MASTDAT names a column.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" Then
            str1 = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            str1 = str1 & AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(str1.Trim = "", "", " and (" & str1 & ")")
        edtForm.Buildord = myhashTab("ORDERPX")
        picSign1 = ReviewPicture
        Return True

    End Function
End Class
