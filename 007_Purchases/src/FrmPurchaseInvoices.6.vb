' Recomputes the stored per-unit prices in UnitsItems for every item on the purchase invoice grid,
' for the current BranchID. Each price method walks DGVINVOICE and calls FillGridUnit to load that
' item's unit rows into the shared TbU table. It then turns the line's net-minus-tax amount into a
' per-unit figure scaled by each unit's Qty and writes it with a parameterized UPDATE. The
' average-price method also blends in existing stock, using GetQuantity for branch stock and
' SumQtyRepet for later grid rows of the same item. Exceptions are caught and ignored, so an error
' stops the loop while updates already executed remain.
Imports System.Data.SqlClient
Imports Classes
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

#Region "Update Price"

    '**************************************
    Sub UpdatePriceAverAge(AmPrice As Double)
        Dim result As Integer
        Dim ConSTR As New SqlConnection
        ConSTR.ConnectionString = SqlConstring
        If ConSTR.State = ConnectionState.Closed Then
            ConSTR.Open()
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = ConSTR
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            ' All figures are reused across rows and units, and each one is reassigned before it
            ' is read.
            Dim HawTm As Double = 0, Pric As Double = 0, AvQu As Double = 0, QuFu As Double = 0, OldPric As Double = 0, X2 As Double = 0
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    FillGridUnit(row.Cells("ItemID").Value.ToString)
                    For i As Integer = 0 To TbU.Rows.Count - 1
                        ' Per-piece net cost excluding tax, with bonus units counted as bought,
                        ' e.g. net 110, tax 10, quantity 8, bonus 2 gives 100 / 10 = 10.
                        X2 = (Val(row.Cells("NetDetails").Value.ToString) - Val(row.Cells("TaxDetails").Value.ToString)) / (Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value))
                        ' Applies the markup fraction AmPrice and converts to this unit by
                        ' dividing by QuantityFull and multiplying by the unit's Qty, e.g. 10 with
                        ' AmPrice 0, QuantityFull 12 and Qty 1 gives 0.8333.
                        Pric = (X2 + (X2 * AmPrice)) / Val(row.Cells("QuantityFull").Value) * Val(TbU.Rows(i)("Qty"))
                        ' Purchased quantity including bonus, expressed in this unit, e.g. (8 + 2)
                        ' * 12 / 1 = 120.
                        QuFu = Val(Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value)) * Val(row.Cells("QuantityFull").Value) / Val(TbU.Rows(i)("Qty"))
                        ' The currently stored price for this item and unit, as returned by
                        ' Clsmain.PricsItems.
                        OldPric = Val(Clsmain.PricsItems(row.Cells("ItemID").Value.ToString, TbU.Rows(i)("UnitID"), BranchID, 2))
                        ' Branch stock minus the pieces on later grid rows of the same item,
                        ' converted to this unit.
                        AvQu = (Val(GetQuantity(row.Cells("ItemID").Value.ToString)) - Val(SumQtyRepet(row.Cells("ItemID").Value.ToString, row.Index.ToString))) / Val(TbU.Rows(i)("Qty"))
                        ' If stock does not exceed the purchased quantity, the result reduces to
                        ' Pric itself.
                        If (AvQu - QuFu) <= 0 Then
                            HawTm = Val(Pric) * Val(QuFu) / Val(QuFu)
                        Else
                            ' Weighted average of new goods at Pric and the remaining older stock
                            ' at OldPric, e.g. (0.9 * 120 + 0.8 * 80) / 200 = 0.86.
                            HawTm = ((Val(Pric) * Val(QuFu)) + (Val(OldPric) * Val(AvQu - QuFu))) / Val(AvQu)
                        End If
                        ' One command object is reused, so parameters are cleared for every unit
                        ' before being added again.
                        cmd.CommandText = "Update UnitsItems Set UnitPriceAverage=@Price where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Price", Math.Round(Val(HawTm), 4))
                        cmd.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                        cmd.Parameters.AddWithValue("@UnitID", TbU.Rows(i)("UnitID"))
                        cmd.Parameters.AddWithValue("@BranchID", BranchID)
                        ' Only the affected-row count of the last executed update is kept.
                        result = cmd.ExecuteNonQuery
                    Next
                End If
            Next
            If result > 0 Then
            End If
        Catch ex As Exception

        End Try
    End Sub
    '**************************************
    Sub UpdateAllPrice(AmPrice As Double)
        Dim result As Integer
        Dim ConSTR As New SqlConnection
        ConSTR.ConnectionString = SqlConstring
        If ConSTR.State = ConnectionState.Closed Then
            ConSTR.Open()
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = ConSTR
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            Dim CostSales As Double = 0, Cost As Double = 0, SaleP As Double = 0
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    ' This value is applied as a percentage below, and items where it is zero are
                    ' skipped entirely.
                    Cost = Val(Clsmain.PricsItems(row.Cells("ItemID").Value.ToString, (row.Cells("UnitID").Value.ToString), BranchID, 5))
                    ' Unlike the average calculation, bonus quantity is not included in the
                    ' divisor here.
                    CostSales = (Val(row.Cells("NetDetails").Value.ToString) - Val(row.Cells("TaxDetails").Value.ToString)) / Val(row.Cells("Quantity").Value)
                    SaleP = Val(CostSales + (CostSales * AmPrice))
                    If Cost <> 0 Then

                        FillGridUnit(row.Cells("ItemID").Value.ToString)
                        For i As Integer = 0 To TbU.Rows.Count - 1
                            cmd.CommandText = "Update UnitsItems Set UnitSalesPrice=@Price where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                            cmd.Parameters.Clear()
                            ' Example: CostSales 12 and AmPrice 0.1 give SaleP 13.2; with Cost 25
                            ' this becomes 13.2 + 3.3 = 16.5, then / QuantityFull 12 * Qty 1 =
                            ' 1.375.
                            cmd.Parameters.AddWithValue("@Price", Math.Round(Val(SaleP + ((SaleP * Cost) * 0.01)) / Val(row.Cells("QuantityFull").Value) * Val(TbU.Rows(i)("Qty")), 4))
                            cmd.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                            cmd.Parameters.AddWithValue("@UnitID", TbU.Rows(i)("UnitID"))
                            cmd.Parameters.AddWithValue("@BranchID", BranchID)
                            result = cmd.ExecuteNonQuery
                        Next
                    End If
                End If
            Next
            If result > 0 Then
            End If
        Catch ex As Exception

        End Try
    End Sub
    '***********************************************
    Sub UpdatePriceCostOnly(AmPrice As Double)
        Dim result As Integer
        Dim ConSTR As New SqlConnection
        ConSTR.ConnectionString = SqlConstring
        If ConSTR.State = ConnectionState.Closed Then
            ConSTR.Open()
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = ConSTR
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            Dim CostSales As Double = 0
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    CostSales = (Val(row.Cells("NetDetails").Value.ToString) - Val(row.Cells("TaxDetails").Value.ToString)) / Val(row.Cells("Quantity").Value)
                    FillGridUnit(row.Cells("ItemID").Value.ToString)
                    For i As Integer = 0 To TbU.Rows.Count - 1
                        cmd.CommandText = "Update UnitsItems Set UnitPriceCost=@Price Where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                        cmd.Parameters.Clear()
                        ' Same unit scaling as the sales price, but with only the AmPrice markup
                        ' applied.
                        cmd.Parameters.AddWithValue("@Price", Math.Round(Val(CostSales + (CostSales * AmPrice)) / Val(row.Cells("QuantityFull").Value) * Val(TbU.Rows(i)("Qty")), 4))
                        cmd.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                        cmd.Parameters.AddWithValue("@UnitID", TbU.Rows(i)("UnitID"))
                        cmd.Parameters.AddWithValue("@BranchID", BranchID)
                        result = cmd.ExecuteNonQuery
                    Next
                End If
            Next
            If result > 0 Then
            End If
        Catch ex As Exception

        End Try
    End Sub
    '***************************************
    Sub UpdatePriceInvoice()
        Try
            Dim ConSTR As New SqlConnection
            ConSTR.ConnectionString = SqlConstring
            If ConSTR.State = ConnectionState.Closed Then
                ConSTR.Open()
            End If
            Dim cmd As New SqlCommand
            cmd.Connection = ConSTR
            cmd.CommandType = CommandType.Text
            cmd.Parameters.Clear()
            ' Flags this invoice, selected by the code in TxtID with FrmValue 12, as having had
            ' its prices updated.
            cmd.CommandText = "Update AllInvoices set UpdatePrice=1 where InvoiceCode=@InvoiceCode and FrmValue=12"
            cmd.Parameters.AddWithValue("@InvoiceCode", Me.TxtID.Text)
            Dim result As Integer = cmd.ExecuteNonQuery
        Catch ex As Exception

        End Try
    End Sub
    '***************************************
    Public Function FillGridUnit(ByVal ItemID As String)
        ' Replaces the contents of the shared TbU with this item's unit rows for the branch.
        ' Callers loop over TbU straight after, so each call discards the previous item's units.
        AdU = New SqlDataAdapter("Select * from UnitsItems where ItemID =@ItemID and BranchID=@BranchID", SqlConstring)
        AdU.SelectCommand.Parameters.AddWithValue("@ItemID", ItemID)
        AdU.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmdU = New SqlCommandBuilder(AdU)
        ' Clearing first prevents rows from the previous item from accumulating with the new ones.
        TbU.Clear()
        AdU.Fill(TbU)
    End Function
    '**************************************

    Function SumQtyRepet(i As String, i1 As Integer)
        Try
            SumQtyRepet = 0
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                ' Sums the pieces (Quantity * QuantityFull) only on rows after index i1 that carry
                ' the same ItemID, e.g. a later row of 5 cartons of 12 adds 60.
                If row.Index > i1 And row.Cells("ItemID").Value = i Then
                    SumQtyRepet = (Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value)) + Val(SumQtyRepet)
                End If
            Next

        Catch ex As Exception

        End Try
    End Function

    Function GetQuantity(ByVal ItemR As String) As String
        Try
            GetQuantity = "0"
            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Conn
            Conn.Open()
            ' SUM over no rows yields NULL, which becomes an empty string and then 0 through Val.
            ' The result is returned as a string and converted back by the caller.
            cmd.CommandText = "SELECT sum(QuantityAv) As Quantity" &
                                "  FROM Quantity Where  ItemID=@ItemID and BranchID=@BranchID "
            cmd.Parameters.AddWithValue("@ItemID", ItemR)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim myReader1 As SqlDataReader = cmd.ExecuteReader()
            If myReader1.Read Then
                GetQuantity = Val(myReader1("Quantity").ToString)
            End If
            myReader1.Close()
            Conn.Close()
        Catch ex As Exception

        End Try
    End Function

#End Region
End Class
