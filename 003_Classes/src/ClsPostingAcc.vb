' Holds posting state for a partial class that inherits ClsClasses: adapter, command-builder and
' table fields, settings-account arrays and posting flags. It exposes system options read through
' a ClsSettingSystem instance and rounds column sums of Tb1. It also counts journal movement rows
' in the current branch and financial year that reuse a MoveID under a different document number
' or general type.
Imports System.Data.SqlClient

Partial Public Class ClsPostingAcc
    Inherits ClsClasses

    Dim ClsSys As New ClsSettingSystem
    Dim Clsmain As New ClsClasses
    Dim ClsGaid As New ClsMoveGaid

    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder

    Dim Tb2 As New DataTable
    Dim Ad2 As SqlDataAdapter
    Dim cmd2 As SqlCommandBuilder

    Dim TbI As New DataTable
    Dim AdI As SqlDataAdapter
    Dim cmdI As SqlCommandBuilder

    Dim TbW As New DataTable
    Dim AdW As SqlDataAdapter
    Dim cmdW As SqlCommandBuilder

    Dim TableItemsAcc

    Public PostGaidOnly As String = "0"
    Public GaidPostNo As String = ""
    Public GaidPostMNo As String = ""

    ' Posting accounts by AccountValue, loaded by GetAllSetting (MainAccCompany) and GetAllSettingHR.
    Dim objSettAcc(100) As String
    Dim objSettAccSer(100) As String
    Dim objSettAccEx(100) As String
    Dim objSettAccHR(100) As String

    ' System options as ClsSys last loaded them (ValdationPostDoc calls GetSettingSystem).
    ReadOnly Property SerialInvoNo As Boolean
        Get
            Return ClsSys.SerialInvoNo
        End Get
    End Property
    ReadOnly Property TypeCalendarNo As Integer
        Get
            Return ClsSys.TypeCalendarNo
        End Get
    End Property
    ReadOnly Property PostVouchersSummary As Boolean
        Get
            Return ClsSys.PostVouchersSummary
        End Get
    End Property
    Public TypeLoadSett As String = "0"

    Function SumTotal(T As String)
        Try
            ' Compute aggregates over all rows of Tb1, and the result is rounded to two places. T
            ' is concatenated into the expression, so a bad column name throws and the result is
            ' 0.
            SumTotal = Math.Round(Val(Tb1.Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    Function GetCountGaid(MoveID As String, DocNo As String, GaneralType As String)
        ' The result stays 0 whenever the connection or query fails, because the Catch swallows
        ' the error.
        GetCountGaid = 0
        Try
            Dim Conn As New SqlClient.SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = Conn
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            ' For MoveID 5 and DocNo 10 of type A, with rows (5, 10, A) and (5, 11, A), the count
            ' is 1: only the other document's row matches.
            Cmd.CommandText = "SELECT Count(*) as C FROM ViewMovementsEntry WHERE  MoveID=@MoveID And " & _
                " BranchID=" & BranchID & " And " & _
                " FinancialID=" & FinancialID & " And  (DocNo <> @DocNo Or GaneralType<>@GaneralType)"
            Cmd.Parameters.AddWithValue("@MoveID", MoveID)
            Cmd.Parameters.AddWithValue("@DocNo", DocNo)
            Cmd.Parameters.AddWithValue("@GaneralType", GaneralType)
            Dim DR As SqlDataReader
            DR = Cmd.ExecuteReader()
            If DR.Read Then
                ' The count arrives as a string and is converted implicitly into the untyped
                ' return value.
                GetCountGaid = DR.Item("C").ToString
            End If
            Cmd.Dispose()
            DR.Close()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function

End Class
