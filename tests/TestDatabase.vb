Imports System.Data.SqlClient
Imports System.IO
Imports NUnit.Framework

' The tests' databases, made as the program makes one: CREATE DATABASE through the SQL Server
' stand-in (with the login of its settings file, which service.sh puts beside the build), then the
' setup script batch by batch as FrmProgressBackup's Execute_SqlScript reads it.
Public Module TestDatabase
    Public ReadOnly Settings As New Dictionary(Of String, String)
    Public ReadOnly Server As String = ReadServer()

    Private Function ReadServer() As String
        For Each line In File.ReadAllLines(Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "sqlserver", "SqlServer.settings"))
            If line.Contains("=") AndAlso Not line.StartsWith("#") Then Settings(line.Split("="c)(0)) = line.Substring(line.IndexOf("="c) + 1)
        Next
        Return "Data Source=127.0.0.1," & Settings("Port") & ";User ID=" & Settings("Login") & ";Password=" & Settings("Password") & ";"
    End Function

    ''' <summary>Makes the database Name anew with the setup script; returns its connection string.</summary>
    Public Function Make(ByVal Name As String) As String
        Using c As New SqlConnection(Server & "Initial Catalog=master;")
            c.Open()
            Call New SqlCommand("IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" & Name & "')" & vbNewLine & "DROP DATABASE [" & Name & "]" & vbNewLine & "CREATE DATABASE [" & Name & "]", c).ExecuteNonQuery()
        End Using
        Dim ConString As String = Server & "Initial Catalog=" & Name & ";"
        Using c As New SqlConnection(ConString)
            c.Open()
            Dim batch As New Text.StringBuilder
            For Each line In File.ReadAllLines(Path.Combine(TestContext.CurrentContext.TestDirectory, "ScriptBraterixAccounting.sql"))
                If line = "GO" Then
                    ' A batch that fails is DatabaseScriptTests' to report.
                    Try
                        Call New SqlCommand(batch.ToString(), c).ExecuteNonQuery()
                    Catch ex As SqlException
                    End Try
                    batch.Clear()
                Else
                    batch.Append(vbNewLine & line)
                End If
            Next
        End Using
        Return ConString
    End Function
End Module
