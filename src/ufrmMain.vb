Imports MicoLibrary.sysUtils

''' <summary>The main window: an MDI container that the home page and the forms it opens live in.</summary>
Public Class ufrmMain
    Inherits Form

    Public Sub New()
        Text = "RALBETRA - " & pubEmpNam
        IsMdiContainer = True
        ' The size for a desktop that does not maximize (Xvfb without a window manager).
        Size = New Size(1100, 820)
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ufrmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ShowForm(Me, "RALBETRA.ufrmsysFace_YS", "")
    End Sub

    ''' <summary>
    ''' Creates the form by its full name, with the event code as its Tag, inside the main window. A
    ''' report's query (REPSQL of the event) goes to pubStrTmp2, its old value to pubStrTmp1.
    ''' </summary>
    Public Function ShowForm(ByVal owner As Form, ByVal frmName As String, ByVal eventCode As String) As Form
        Dim cmd As New System.Data.OleDb.OleDbCommand("select REPSQL from tbsysmenusub where EVENT=?", pubConn)
        cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter With {.Value = Val(eventCode)})
        Dim repSql = readValue(cmd.ExecuteScalar())
        If repSql <> "" Then
            pubStrTmp1 = pubStrTmp2
            pubStrTmp2 = repSql
        End If
        Dim frm = CType(GetType(ufrmMain).Assembly.CreateInstance(frmName), Form)
        frm.Tag = eventCode
        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
        Return frm
    End Function
End Class
