' Holds the designer-declared part of a form built on ufrmTabOne: labels, text boxes, combo boxes,
' buttons, a grid, an image list and four OleDb commands, all declared WithEvents so handlers with
' Handles clauses can bind to them. The constructor builds the controls through
' InitializeComponent, and Dispose releases the components container before handing off to the
' base class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BudgetSubjectForm
    Inherits ufrmTabOne

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls, and WithEvents rebinds any
    ''' Handles clauses whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents QualityMethodCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents cmbTYPID As System.Windows.Forms.ComboBox
    Friend WithEvents TypeCodeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents txtEXP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEXP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEXP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDAT01 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDAT02 As System.Windows.Forms.TextBox
    Friend WithEvents txtDAT05 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents btnTwo As System.Windows.Forms.Button
    Friend WithEvents btnPerson As System.Windows.Forms.Button
    Friend WithEvents btnDept As System.Windows.Forms.Button
    ''' <summary>
    ''' These commands are fields like the controls, so they are reachable across the assembly.
    ''' </summary>
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnDelrow As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnXsj As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes this field Private, and it starts as Nothing until code assigns it.
    ''' </summary>
    Dim strDefsel As String

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The debugger steps over this constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the call when components is Nothing, and nothing here is disposed when the
        ' call comes from a finalizer with disposing False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed on every call, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

End Class
