Namespace Global.MicoLibrary

    ''' <summary>
    ''' Picks a node of the tree of the view named in pubStrTmp3 (SYSID, STRBH, STRNAM, PREID); the
    ''' pick comes back as id, code and name in pubStrTmp1..3, and no pick leaves pubStrTmp1 empty.
    ''' </summary>
    Public Class ufrmTreedlg
        Inherits ufrmCommon

        Friend WithEvents tvData As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        Friend WithEvents btnOK As New Button With {.Text = "确定", .Dock = DockStyle.Bottom}
        Private ReadOnly viewName As String

        Public Sub New()
            Text = readValue("选择", ShowTyp)
            ClientSize = New Size(300, 400)
            Controls.Add(tvData)
            Controls.Add(btnOK)
            viewName = pubStrTmp3
            pubStrTmp1 = ""
            sysUtils.ReadNode(tvData.Nodes, 0, viewName, "")
            sysUtils.ReadChild(tvData.Nodes, 0, viewName)
            tvData.ExpandAll()
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click, tvData.DoubleClick
            If tvData.SelectedNode Is Nothing Then Exit Sub
            Dim text = tvData.SelectedNode.Text
            pubStrTmp1 = readValue(tvData.SelectedNode.Tag)
            pubStrTmp2 = text.Substring(1, text.IndexOf("]") - 1)
            pubStrTmp3 = text.Substring(text.IndexOf("]") + 1)
            Close()
        End Sub
    End Class

End Namespace
