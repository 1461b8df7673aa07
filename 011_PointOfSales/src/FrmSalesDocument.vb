Imports System.Data.SqlClient
Imports Classes
''' <summary>
''' What the sales document screens share (invoices, returns, job orders, quotations, preparation
''' orders). The reports and journals call GetTypeAddj(0, number) and then Show(): the screen shows
''' that document, or the last one of its kind when no number is given. The number list follows
''' the user's permissions as in the purchase screens. Read-only: the header comes from
''' AllInvoices and the lines from ViewAllInvoice_InvoiceDetails.
''' </summary>
Public Class FrmSalesDocument
    Dim Clsmain As New ClsClasses
    ''' <summary>The kind of document the screen shows (AllInvoices.FrmValue).</summary>
    Protected FrmValue As Integer = 9
    Dim DocNoR As String = ""
    Dim OrderIDR As String = ""

    ''' <summary>
    ''' The caller sets the document number (InvoiceID) here before the form is shown. Addj is
    ''' the purchase screens' adjustment type; these read-only screens have no use for it.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        DocNoR = DocNo
        Return Nothing
    End Function

    ''' <summary>
    ''' A purchase screen hands over one of its documents (InvoiceCode) to be taken into a new
    ''' document of this kind: the screen opens on that document's lines, not yet saved.
    ''' </summary>
    Public Sub GetOrderID(ByVal OrderID As String)
        OrderIDR = OrderID
    End Sub

    ''' <summary>
    ''' The screen of a sales document kind (FrmValue), for the report rows that open one; Nothing
    ''' for any other kind.
    ''' </summary>
    Public Shared Function ForType(ByVal FrmValueR As Integer) As FrmSalesDocument
        Select Case FrmValueR
            Case 8 : Return New FrmQuotations
            Case 9 : Return New FrmSalesInvoices
            Case 10 : Return New FrmReturnSalesInvoices
            Case 30 : Return New FrmInvoiceJobOrder
            Case 31 : Return New FrmReturnInvoiceJobOrder
            Case 38 : Return New FrmPreparationOrder
        End Select
        Return Nothing
    End Function

    Private Sub FrmSalesDocument_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If OrderIDR <> "" Then
            ShowLines(OrderIDR)
            Exit Sub
        End If
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", FrmValue, LisNo, DocNoR, PermissionString)
        ' A number that is not among the entries the user may see gives the message, and the last
        ' document opens instead.
        Dim Index As Integer = LisNo.Items.Count - 1
        If DocNoR <> "" Then
            If LisNo.FindStringExact(DocNoR) >= 0 Then
                Index = LisNo.FindStringExact(DocNoR)
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
        LisNo.SelectedIndex = Index
        DocNoR = ""
        GetInvoiceShow()
    End Sub

    Private Sub LisNo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles LisNo.SelectionChangeCommitted
        GetInvoiceShow()
    End Sub

    ''' <summary>
    ''' Fills the header and the lines of the document selected in LisNo.
    ''' </summary>
    Sub GetInvoiceShow()
        For Each Txt As TextBox In New TextBox() {TxtDate, TxtTime, TxtPayType, TxtCustomer, TxtMobile, TxtTaxNo, TxtDueDate, TxtRefNo, TxtNote, TxtTotals, TxtDiscountAmount, TxtTaxTotal, TxtNet}
            Txt.Text = ""
        Next
        DGVINVOICE.DataSource = Nothing
        If LisNo.SelectedIndex < 0 Then Exit Sub
        Try
            Dim InvoiceCode As String = LisNo.SelectedValue.ToString
            Dim conn As New SqlConnection(SqlConstring)
            conn.Open()
            Dim cmd As New SqlCommand("Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=@FrmValue and InvoiceCode=@InvoiceCode", conn)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@FrmValue", FrmValue)
            cmd.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
            Dim Dr As SqlDataReader = cmd.ExecuteReader
            If Dr.Read Then
                TxtDate.Text = Dr("DateGr").ToString
                TxtTime.Text = Dr("TimeIN").ToString
                TxtPayType.Text = If(Val(Dr("PayType").ToString) = 0, Clsmain.GetMsg("Cash"), Clsmain.GetMsg("Credit"))
                ' A zero PrCuID is a customer without an account: the name is on the invoice row.
                If Val(Dr("PrCuID").ToString) <> 0 Then
                    TxtCustomer.Text = Clsmain.GetEnter4("ProviderCustomers", If(currentLanguage = "en-Us", "PCNameEng", "PCName"), "ProviderCustomerID", Dr("PrCuID").ToString).ToString
                Else
                    TxtCustomer.Text = Dr("CustomerName").ToString
                End If
                TxtMobile.Text = Dr("MobileCustomer").ToString
                TxtTaxNo.Text = Dr("PCTaxNo").ToString
                TxtDueDate.Text = Dr("DueDate").ToString
                TxtRefNo.Text = Dr("ReturnInvoiceID").ToString
                TxtNote.Text = Dr("Note").ToString
                TxtTotals.Text = Math.Round(Val(Dr("TotalInv").ToString), 2)
                TxtDiscountAmount.Text = Math.Round(Val(Dr("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(Dr("TaxAmount").ToString), 2)
                TxtNet.Text = Math.Round(Val(Dr("NetInv").ToString), 2)
            End If
            Dr.Close()
            conn.Close()
            ShowLines(InvoiceCode)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Fills the grid with the lines of the document InvoiceCode.</summary>
    Sub ShowLines(ByVal InvoiceCode As String)
        Try
            Dim ItemName As String = If(currentLanguage = "en-Us", "ItemNameEng", "ItemName")
            Dim Unit As String = If(currentLanguage = "en-Us", "UnitEng", "Unit")
            Dim Ad As New SqlDataAdapter("Select ItemID," & ItemName & " as ItemName," & Unit & " as Unit,BatchNo,Quantity,QuantityBouns,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,NotesItem from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID Order By ID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Dim TbD As New DataTable
            Ad.Fill(TbD)
            DGVINVOICE.DataSource = TbD
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            Close()
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
