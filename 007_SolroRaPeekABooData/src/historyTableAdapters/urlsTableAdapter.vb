Option Explicit On 

Namespace historyTableAdapters
    
    Partial Class urlsTableAdapter
    End Class
    
End Namespace
