''' <summary>
''' Holds program-wide public values that any code in the project can read or change.
''' </summary>
Module ModData_Syn
    ''' <summary>
    ''' SqlConstring starts as an empty string and StatsSyn as False, while the other strings start
    ''' as Nothing.
    ''' </summary>
    Public SqlConstring As String = "", FinancialID As String, UserLoginID As String, BranchID As String, StatsSyn As Boolean = False
End Module
