''' <summary>
''' Session values of the Classes part. The program hands them in after login through
''' ClsClasses.Setvalues; the classes and controls of this part read them from here.
''' </summary>
Public Module ModClasses
    Public SqlConstring As String
    Public UserLoginID As String
    Public BranchID As String
    Public FinancialID As String
    Public FYear As Boolean
    Public currentLanguage As String
    Public BGINDATE As String
    Public ENDDATE As String
End Module
