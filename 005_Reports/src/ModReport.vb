''' <summary>
''' Holds public fields that any code in the project can read and write, covering report names,
''' print type, user, branch and financial identifiers, a connection string, command text and a
''' shared DataSet. Some strings start as empty text and others start as Nothing until they are
''' assigned.
''' </summary>
Module ModReport

    Public NameR As String = ""
    Public NameR1 As String = ""
    Public NameR2 As String = ""
    Public TypePrint As String = ""
    Public UserLoginID As String
    Public BranchID As String
    Public NamBranch As String = ""
    Public SqlConstring As String
    Public PermissionString As String = ""
    Public FYear As Boolean = False
    Public AccNoR As String
    Public BalAcc As String = ""
    Public CostHi As Boolean = True
    Public strReportPath As String
    Public DSB As New DataSet
    Public Tbl As String
    Public cmd As String
    Public TypeCmd As String
    Public XValue As String
    Public XText As String
    Public FrmPer As String = ""
    Public UserNameEnter As String = ""
    Public FinancialID As String
    
End Module
