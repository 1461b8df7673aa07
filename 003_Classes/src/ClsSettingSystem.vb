' Reads the SettingSystem table into public fields in two groups: discount and loyalty settings,
' and printing, archive and numbering settings. Each method opens its own connection and fills
' only its own fields, so callers must run the method covering the fields they need. Only the
' first row is read, and a missing row or failed query leaves the fields at their defaults or
' earlier values.
Imports System.Data.SqlClient

Public Class ClsSettingSystem
    Public SendSMSCusto As Boolean = "False"
    Public LetterPoint As String = ""
    Public DisPercent As Decimal = 0
    Public DisPercentCashBack As Decimal = 0
    Public DisPoint As Decimal = 0
    Public MinAmount As Decimal = 0
    Public CustomerMobileCards As Boolean = "False"
    Public EnterIndentifyCustomer As Boolean = "False"
    Public ShowBranchData As Boolean = "False"
    Public PrintNameCom As String = ""
    Public PriceDeci As String = ""
    Public ArchivePathFile As String = ""
    Public SerialInvoNo As Boolean = "False"
    Public TypeCalendarNo As Integer = 0
    Public PostVouchersSummary As Boolean = "False"
    Sub GetSettingSystemDiscount()
        Try
            Dim cnSSD As New SqlConnection
            cnSSD.ConnectionString = ModClasses.SqlConstring
            Dim cmSSD As New SqlCommand
            cmSSD.Connection = cnSSD
            If cnSSD.State = ConnectionState.Closed Then cnSSD.Open()

            cmSSD.CommandText = "Select EnterIndentifyCustomer,CustomerMobileCards,StatsCardNo,DisPercent,MinAmount,DisPoint,SendSMSCusto,LetterPoint,DisPercentCashBack from SettingSystem"
            Dim drSSD As SqlDataReader = cmSSD.ExecuteReader

            If drSSD.Read Then
                ' Boolean fields take the column text by implicit conversion, so "True" or "False"
                ' parse. Numeric fields go through Val, which turns empty or NULL text into 0.
                SendSMSCusto = drSSD("SendSMSCusto").ToString
                LetterPoint = drSSD("LetterPoint").ToString
                DisPercent = Val(drSSD("DisPercent").ToString)
                MinAmount = Val(drSSD("MinAmount").ToString)
                DisPoint = Val(drSSD("DisPoint").ToString)
                DisPercentCashBack = Val(drSSD("DisPercentCashBack").ToString)

                CustomerMobileCards = drSSD("CustomerMobileCards").ToString
                EnterIndentifyCustomer = drSSD("EnterIndentifyCustomer").ToString
            End If
            cmSSD.Dispose()
            drSSD.Close()
            cnSSD.Close()

        Catch ex As Exception
        End Try
    End Sub
    Sub GetSettingSystem()
        Try
            Dim cnSSD As New SqlConnection
            cnSSD.ConnectionString = ModClasses.SqlConstring
            Dim cmSSD As New SqlCommand
            cmSSD.Connection = cnSSD
            If cnSSD.State = ConnectionState.Closed Then cnSSD.Open()

            cmSSD.CommandText = "Select PrintNameC,PriceDeci,QtyDeci,PrintHeaderBranch,PathArchiveDoc,SerialInvoiceNo,TypeCalendarNo,GaidOnly,PostVouchersSummary  from SettingSystem"
            Dim drSSD As SqlDataReader = cmSSD.ExecuteReader

            If drSSD.Read Then
                ' PrintNameCom is kept as the text "1" or "0". Any value other than the exact text
                ' True, including NULL, gives "0".
                If drSSD("PrintNameC").ToString = "True" Then
                    PrintNameCom = "1"
                Else
                    PrintNameCom = "0"
                End If
                PriceDeci = drSSD("PriceDeci").ToString
                ShowBranchData = drSSD("PrintHeaderBranch").ToString
                ArchivePathFile = drSSD("PathArchiveDoc").ToString
                ' TypeCalendarNo converts implicitly from text, so a value that is not a number
                ' jumps to the catch, and SerialInvoNo and PostVouchersSummary are then not set.
                TypeCalendarNo = drSSD("TypeCalendarNo").ToString
                SerialInvoNo = drSSD("SerialInvoiceNo").ToString
                PostVouchersSummary = drSSD("PostVouchersSummary").ToString
            End If
            cmSSD.Dispose()
            drSSD.Close()
            cnSSD.Close()

        Catch ex As Exception
        End Try
    End Sub

End Class
