Imports RALBETRA

''' <summary>The budget subject form as the home button 科目 opens it.</summary>
Public Class SubjectTests
    Private Function OpenSubjects() As BudgetSubjectForm
        SignIn("SYS01", "admin")
        Dim home = OpenHome()
        Return OpenFromHome(Of BudgetSubjectForm)(home, home.btn31_KM)
    End Function

    ' Adds a subject through the toolbar: name, category (a leaf of the tree), parent code.
    Private Function AddSubject(ByVal frm As BudgetSubjectForm, ByVal name As String, ByVal category As String, Optional ByVal parentCode As String = "") As String
        frm.btnAdd.PerformClick()
        frm.SubjectNameBox.Text = name
        frm.cmbTYPNAM.SelectedIndex = frm.cmbTYPNAM.Items.IndexOf(category)
        If parentCode <> "" Then
            frm.txtEXP1.Text = parentCode
            Answering(Sub() frm.btnXsj.PerformClick(), Sub(f, text)
                                                           Dim tip = CType(f, ufrmShowtip)
                                                           tip.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("科目代号").Value = parentCode).Selected = True
                                                           tip.btnOK.PerformClick()
                                                       End Sub)
        End If
        frm.btnSave.PerformClick()
        Return frm.SubjectCodeText.Text
    End Function

    <Fact>
    Public Sub ATopSubjectAndAChildAreSavedWithLevelMemoAndPeriod()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim parent = AddSubject(frm, "办公费用", "办公费")
                   Dim child = AddSubject(frm, "文具", "办公费", parent)
                   Assert.Equal({"0001", "0002"}, {parent, child})
                   Dim read = Function(code As String) getFieldValue("tbyssyskm", "concat_ws('|',convert(int,TMP5),MEMO,PX1,PX2,PXID1,PXID2,convert(int,DWRATE),EXP1)", "where KMBH='" & code & "'")
                   Dim parentId = getFieldValue("tbyssyskm", "SYSBH", "where KMBH='0001'")
                   Dim childId = getFieldValue("tbyssyskm", "SYSBH", "where KMBH='0002'")
                   Assert.Equal("0|办公费用|0001||" & parentId & "|0|2026|", read(parent))
                   Assert.Equal("1|办公费用_文具|0001|0002|" & parentId & "|" & childId & "|2026|0001", read(child))
               End Sub)
    End Sub
End Class
