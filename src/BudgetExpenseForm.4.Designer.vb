Partial Class BudgetExpenseForm
    Inherits ufrmMore

End Class
