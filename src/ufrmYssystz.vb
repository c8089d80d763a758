' Declares the designer-generated half of a Windows Forms dialog that inherits from ufrmMore. It
' holds the form's labels, text boxes, picture boxes, combo boxes, buttons, a DataGridView, two
' panels, one OleDbDataAdapter and eight OleDbCommand objects. Each is a WithEvents field, so
' Handles clauses in the other half of the class can attach to its events. The constructor calls
' InitializeComponent, and Dispose releases the component container before handing off to the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ufrmYssystz
    Inherits ufrmMore

    ''' <summary>
    ''' InitializeComponent must run first, because it creates and lays out the controls. Until it
    ''' does, every WithEvents field below is Nothing, and any access to one of them would throw a
    ''' NullReferenceException.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Both conditions matter. The disposing flag is False when the finalizer calls Dispose,
        ' and other managed objects may already be gone at that point. The components container
        ' may also never have been created if the form has no designer components that need it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs on both paths, whether or not the container was disposed, so ufrmMore and
        ' the base Form can still release the window handle and their own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Every field from here on is Friend, so any code in the same assembly can read or replace it.
    ''' Assigning a new instance to a WithEvents field detaches its Handles event handlers from the
    ''' old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtYWRQ As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPZXH As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFJS As System.Windows.Forms.TextBox
    Friend WithEvents picFH As System.Windows.Forms.PictureBox
    Friend WithEvents picSH As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtFHGH As System.Windows.Forms.TextBox
    Friend WithEvents txtFHDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtFHNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSHGH As System.Windows.Forms.TextBox
    Friend WithEvents txtSHDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtSHNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtSHZT As System.Windows.Forms.TextBox
    Friend WithEvents txtFHZT As System.Windows.Forms.TextBox
    Friend WithEvents btnYWRQ As System.Windows.Forms.Button
    ''' <summary>
    ''' An OleDbDataAdapter holds at most four commands: select, insert, update and delete. So only
    ''' up to four of the eight OleDbCommand fields below can be attached to this adapter at the
    ''' same time. Any others can only be executed directly.
    ''' </summary>
    Friend WithEvents adtMX1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtPZRQ As System.Windows.Forms.TextBox
    Friend WithEvents lbBXRQ As System.Windows.Forms.Label
    Friend WithEvents btnPZRQ As System.Windows.Forms.Button
    Friend WithEvents txtBILLXH As System.Windows.Forms.TextBox
    Friend WithEvents picSHT As System.Windows.Forms.PictureBox
    Friend WithEvents picGZ As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGZGH As System.Windows.Forms.TextBox
    Friend WithEvents txtGZDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtGZNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtGZZT As System.Windows.Forms.TextBox
    Friend WithEvents picFHT As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Like the other controls, this grid is reachable from anywhere in the assembly. Code outside
    ''' the form can therefore change its rows and columns directly.
    ''' </summary>
    Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents pnlCount As System.Windows.Forms.Panel
    Friend WithEvents lbDFE As System.Windows.Forms.Label
    Friend WithEvents txtXX As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDX As System.Windows.Forms.TextBox
    Friend WithEvents lbJFE As System.Windows.Forms.Label
    Friend WithEvents txtJFE As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMEMO As System.Windows.Forms.TextBox
    Friend WithEvents txtEMPNAM As System.Windows.Forms.TextBox
    Friend WithEvents lbBXR As System.Windows.Forms.Label
    Friend WithEvents txtEMPNO As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtYUE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtYER As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 when no item is chosen. Any code that reads the
    ''' selection needs to handle that case before it indexes into the items.
    ''' </summary>
    Friend WithEvents cmbPZZ As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCKXX As System.Windows.Forms.TextBox
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents txtYUES As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt1SYYS As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txt1YGZE As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txt1SYYZ As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PeriodDisplay As System.Windows.Forms.TextBox
    Friend WithEvents txt1MEMO As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFHE As System.Windows.Forms.TextBox
    Friend WithEvents cmbFH As System.Windows.Forms.ComboBox
    Friend WithEvents AmountLabel As System.Windows.Forms.Label
    Friend WithEvents txt1KMMC1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt1KMBH1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txt1KHMC1 and txt1KHBH1 are separate controls from BudgetObjectName and
    ''' BudgetObjectCode of the line panel. A value written to one pair is not seen by code that
    ''' reads the other.
    ''' </summary>
    Friend WithEvents txt1KHMC1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHID1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHBH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt1KMID1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SettlementNoBox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' These buttons have no behavior here. Their clicks do nothing unless a handler elsewhere in
    ''' the class is wired to them through Handles or AddHandler.
    ''' </summary>
    Friend WithEvents SelectSubjectButton As System.Windows.Forms.Button
    Friend WithEvents btnDelrow As System.Windows.Forms.Button
    Friend WithEvents btnClsone As System.Windows.Forms.Button
    Friend WithEvents SelectPayerButton As System.Windows.Forms.Button
    Friend WithEvents btnCancellr As System.Windows.Forms.Button
    Friend WithEvents SelectBudgetSubjectButton As System.Windows.Forms.Button
    Friend WithEvents SelectItemButton As System.Windows.Forms.Button
    Friend WithEvents SelectSecondItemButton As System.Windows.Forms.Button
End Class
