' Loads two lookup tables from SQL Server into one shared DataSet, shows each in its own grid and
' numbers the rows of both grids. On load, VAT categories fill DataGridView1 and then invoice
' subtypes fill DGVINVOICE. Both fill methods reassign the same adapter and command builder
' fields, so after loading those fields hold the invoice subtype query. Enter moves focus like
' Tab, and Escape closes the form.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class FrmGroupsTax
    ''' <summary>
    ''' Holds both tables, named "CategoriesVat" and "InvoiceSubType", under one DataSet.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmGroupsTax_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Order matters: FillCategroyVAT clears every table in Tb, so running it second would
        ' empty the invoice subtype rows.
        FillCategroyVAT()
        FillCategroyType()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As Keys) As Boolean
        ' Sending Tab makes Enter move to the next control in tab order.
        If keyData = Windows.Forms.Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Windows.Forms.Keys.Escape Then Me.Close()
    End Function
   
    Private Sub FillCategroyVAT()
        Try
            Dim Str As String = ""
            Ad = New SqlDataAdapter("SELECT VatNameArb,VatNameEng,VatCode,VatRate,VatRate1,VatRate2 FROM CategoriesVat", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the rows of all tables in Tb, not only CategoriesVat, so a refill does
            ' not duplicate rows.
            Tb.Clear()
            Ad.Fill(Tb, "CategoriesVat")
            DataGridView1.DataSource = Tb.Tables("CategoriesVat")

        Catch ex As Exception
             
        End Try
    End Sub
    Private Sub FillCategroyType()
        Try
            Dim Str As String = ""
            Ad = New SqlDataAdapter("SELECT TypeInvoiceVatArb,TypeInvoiceVatEng,TypeInvoiceCode FROM InvoiceSubType", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' No Clear runs first, so a second call would append the rows again.
            Ad.Fill(Tb, "InvoiceSubType")
            DGVINVOICE.DataSource = Tb.Tables("InvoiceSubType")

        Catch ex As Exception
             
        End Try
    End Sub
     
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

   

    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Sr = 1
            ' Renumbers every row on each add and skips the new-row placeholder, so three data
            ' rows get 1, 2 and 3.
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.IsNewRow = False Then
                    Row.Cells("Sr").Value = Sr
                    Sr = Sr + 1
                End If
            Next
        Catch ex As Exception
             
        End Try
    End Sub

    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim Sr = 1
            For Each Row As DataGridViewRow In DataGridView1.Rows
                If Row.IsNewRow = False Then
                    ' Same numbering as DGVINVOICE, written into the Sr1 column.
                    Row.Cells("Sr1").Value = Sr
                    Sr = Sr + 1
                End If
            Next
        Catch ex As Exception
             
        End Try
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError

    End Sub
End Class
