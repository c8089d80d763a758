Partial Class BudgetExpenseForm
    Inherits RALBETRA.ufrmMore

    Protected Friend WithEvents adtMX1 As System.Data.OleDb.OleDbDataAdapter
    Protected Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
End Class
