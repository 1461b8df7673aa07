Public Class ClsData_Syn
    ''' <summary>
    ''' The program hands on its session values once the user logged in; FrmSynchronization reads them.
    ''' </summary>
    Public Sub Setvalues(ConStringR As String, UserIDR As String, BranchIDR As String, FinancialIDR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
    End Sub
End Class
