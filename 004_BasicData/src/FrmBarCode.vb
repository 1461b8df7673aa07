' Shows a grid of items and prints a barcode label for each one, either by drawing a BarcodeLib
' image plus text onto a custom-sized page or by running a Crystal Reports file. GetAllNo sets the
' shared InvoiceNo, Frm and TyOr values before the form opens. Load then reads units, the local
' currency, the saved label layout and the system settings, and fills the grid from the stock
' index ("In") or from a purchase invoice ("Pu"). On the drawn path, BtnPrintMul_Click puts one
' row's values into class fields, BtnRun encodes them into barcodeNew, and PrintBarcode prints
' that image through the PrintPage handler. Option Compare Text makes every string "=" and Select
' Case test here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports BarcodeLib
Imports Classes

Public Class FrmBarCode
    ''' <summary>
    ''' One report object shared by the print paths. BTNPRINTEDBARCODE loads its own file into it,
    ''' and BtnPrintItemBarcode relies on BtnPrintMul_Click having loaded BarcodeItems.rpt first.
    ''' </summary>
    Dim Report As New ReportDocument
    Dim b As New BarcodeLib.Barcode
    Dim clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the "BarCodeP" table that is bound to DGVINVOICE. It is cleared before each refill so
    ''' rows are not appended twice.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim TbBar As New DataSet
    Dim AdBar As SqlDataAdapter
    Dim cmdBar As SqlCommandBuilder
    Dim x As Integer = 0
    Dim y As Integer = 0
    ''' <summary>
    ''' Local currency code put in front of the printed price. It stays empty when Currency has no
    ''' row with LocalOrForiegn=0.
    ''' </summary>
    Dim CurrCode As String = ""
    ''' <summary>
    ''' The next three fields carry the current grid row's code, name and price from
    ''' BtnPrintMul_Click into BtnRun and the PrintPage handler. They must be set before those run.
    ''' </summary>
    Dim ItemBracodeNo As String = ""
    Dim ItemBarcodeName As String = ""
    Dim ItemPrice As String = ""
    ''' <summary>
    ''' Set from SettingSystem.ChPriceTaxAdd and compared against "True" to choose between the price
    ''' with tax and the price without it. Because of Option Compare Text, "true" matches as well.
    ''' </summary>
    Dim ShowTax As String = "False"
    Private Const SRCCOPY As Integer = &HCC0020
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    ''' <summary>
    ''' Turns Enter into Tab so focus moves to the next field. Escape closes the form only while
    ''' BtnClose is enabled. No value is returned, so the result is the default False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            If BtnClose.Enabled Then
                Me.Close()
            Else

            End If
        End If
    End Function
    ''' <summary>
    ''' Resets the shared invoice number and sets Frm to "It". A later opening without GetAllNo then
    ''' skips loading in DispalyData and shows an empty grid.
    ''' </summary>
    Private Sub FrmBarCode_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        InvoiceNo = ""
        Frm = "It"
    End Sub
    ''' <summary>
    ''' Fills CmbUnit from MainData rows with MFrmValue=1. It then selects value 0, which the query
    ''' builders treat as "no unit filter".
    ''' </summary>
    Public Sub fillUnit()
        Dim SQLSelItem As String = ""
        Dim dt As New DataSet
        SQLSelItem = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        clsmain.filldataset(CmbUnit, dt, SQLSelItem, "1")
        CmbUnit.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' The order matters. flipflop mirrors the layout for English before the culture changes.
    ''' GetBarcodeData runs after cbRotateFlip has its items, because it selects an item by text.
    ''' GetSetting runs before DispalyData so that ShowBatch is set when the query is built.
    ''' </summary>
    Private Sub FrmBarCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case currentLanguage
            Case "ar-Sa"

            Case "en-Us"
                flipflop()
        End Select
        My.Application.ChangeUICulture(currentLanguage)
        ' A 1x1 bitmap in the form's back color makes sure barcodeNew.Image is never Nothing.
        ' BtnRun reads Image.Width even when it encodes nothing.
        Dim picture As Bitmap = New Bitmap(1, 1)
        picture.SetPixel(0, 0, BackColor)
        barcodeNew.Image = picture
        cbBarcodeAlign.SelectedIndex = 0
        ' The list holds every RotateFlipType name. The loop counts items until it finds
        ' RotateNoneFlipNone, compared in lower case, and selects that index as the default.
        cbRotateFlip.DataSource = [Enum].GetNames(GetType(System.Drawing.RotateFlipType))
        Dim rotateflipindex As Integer = 0
        Dim obj As Object

        For Each obj In cbRotateFlip.Items
            If obj.ToString.Trim.ToLower = "rotatenoneflipnone" Then
                Exit For
            End If
            rotateflipindex = rotateflipindex + 1
        Next
        cbRotateFlip.SelectedIndex = rotateflipindex
        ' Default encoder entry. BtnRun switches between index 15 and index 18 for each code by
        ' its length.
        cbEncodeType.SelectedIndex = 18
        fillUnit()
        CurrencyLocal()
        GetBarcodeData()
        GetSetting()
        DispalyData()
        ' The registry company name fills TxtBelow. It is printed as the note text and sent as
        ' @Location to BtnPrintItemBarcode.
        TxtBelow.Text = clsmain.GetRegValue(clsmain.GetApplicationName(), "CompanyName")
    End Sub
    ''' <summary>
    ''' Reads the first SettingSystem row. Price3D is the length of PriceDeci minus 2. For example,
    ''' a PriceDeci of "0.000" has length 5, which gives 3 and the grid format "N3". Any failure,
    ''' including a missing grid column, is swallowed and leaves the formats unchanged.
    ''' </summary>
    Public Sub GetSetting()
        Try
            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            Dim SqlCommand As New SqlCommand
            SqlCommand.Connection = SqlConn
            SqlConn.Open()
            SqlCommand.CommandText = "SELECT PriceDeci,QtyDeci,ShowNameBatch,ChPriceTaxAdd FROM  SettingSystem"
            Dim myreader As SqlDataReader = SqlCommand.ExecuteReader()
            If myreader.Read Then
                Price3 = myreader("PriceDeci")
                Price3D = Val(Len(Price3)) - 2
                ShowBatch = myreader("ShowNameBatch")
                ShowTax = myreader("ChPriceTaxAdd")
            End If
            SqlCommand.Dispose()
            myreader.Close()
            SqlConn.Close()

            ' The formats use Price3D even when no settings row was read.
            DGVINVOICE.Columns("PriceSales").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceSalesTax").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Restores the saved label layout from the first SettingBarcode row: rotation, alignment,
    ''' screen and paper sizes, and each text label's position and visibility. Values are converted
    ''' from strings implicitly. A failing conversion stops the remaining assignments, and the empty
    ''' Catch keeps the form loading.
    ''' </summary>
    Public Function GetBarcodeData()
        Try
            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            Dim SqlCommand As New SqlCommand
            SqlCommand.Connection = SqlConn
            SqlConn.Open()
            SqlCommand.CommandText = "SELECT * FROM SettingBarcode"
            Dim myreader As SqlDataReader = SqlCommand.ExecuteReader()
            If myreader.Read Then

                ' Setting Text selects the list entry whose RotateFlipType name matches the stored
                ' one.
                cbRotateFlip.Text = myreader("RotItems").ToString
                cbBarcodeAlign.SelectedIndex = myreader("Alignment").ToString
                txtHeight.Text = myreader("SizeH").ToString
                txtWidth.Text = myreader("SizeW").ToString
                txtHeightG.Text = myreader("SizeH1").ToString
                txtWidthG.Text = myreader("SizeW1").ToString

                ' This saved position holds only until BtnRun runs. BtnRun re-centres barcodeNew
                ' inside GroupBox2.
                barcodeNew.Location = New Point(myreader("BarPosX").ToString, myreader("BarPosY").ToString)

                ' Each Show* value becomes a checkbox state through string-to-Boolean conversion,
                ' so it must read as "True" or "False".
                CkShowItemNo.Checked = myreader("ShowItemsNo").ToString
                lblCategoryID.Location = New Point(myreader("ItemIDPosX").ToString, myreader("ItemIDPosY").ToString)

                ChItemName.Checked = myreader("ShowItemName").ToString
                lblBarcodeName.Location = New Point(myreader("HPosX").ToString, myreader("HPosY").ToString)

                ChkTextInBarcode.Checked = myreader("ShowText").ToString
                lblBarcodeNote.Location = New Point(myreader("FPosX").ToString, myreader("FPosY").ToString)

                ChPrice.Checked = myreader("ShowPrice").ToString
                lblPrice.Location = New Point(myreader("PricePosX").ToString, myreader("PricePosY").ToString)

                ChOther.Checked = myreader("ShowOtherData").ToString
                LblOtherDate.Location = New Point(myreader("OtherPosX").ToString, myreader("OtherPosY").ToString)

                ChExpireDate.Checked = myreader("ShowExpireDate").ToString
                LblExpired.Location = New Point(myreader("ExpirPosX").ToString, myreader("ExpirPosY").ToString)

                ChWeight.Checked = myreader("ShowWeight").ToString
                LblWeight.Location = New Point(myreader("WeiPosX").ToString, myreader("WeiPosY").ToString)

                TxtOtherData.Text = myreader("OtherData").ToString
            End If
            myreader.Close()
            SqlConn.Close()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' The result is the image currently in barcodeNew, that is, the barcode BtnRun last encoded.
    ''' PrintBarcode stores it for the PrintPage handler.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim g As Graphics = Me.CreateGraphics()
        Dim bmp As Bitmap = New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height, g)
        bmp = barcodeNew.Image
        Return bmp
    End Function
    ''' <summary>
    ''' Reads the local currency code into CurrCode. There is no Try here, so a connection failure
    ''' goes up to the Load handler.
    ''' </summary>
    Public Sub CurrencyLocal()
        Dim SqlConn As New SqlConnection
        SqlConn.ConnectionString = SqlConstring
        Dim SqlCommand As New SqlCommand
        SqlCommand.Connection = SqlConn
        SqlConn.Open()
        SqlCommand.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim myreader As SqlDataReader = SqlCommand.ExecuteReader()
        If myreader.Read Then
            CurrCode = myreader("CurrencyCode")
        End If
        SqlCommand.Dispose()
        myreader.Close()
        SqlConn.Close()
    End Sub
    ''' <summary>
    ''' Centres the barcode inside the margins using integer division. For example, X=0, width 200
    ''' and a bitmap 150 wide give x = 0 + (50 \ 2) = 25. Each checked text item is then drawn at
    ''' its on-screen label's X, one label height above that label's Y.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        x = e.MarginBounds.X + ((e.MarginBounds.Width - m_PrintBitmap.Width) \ 2)
        y = e.MarginBounds.Y + ((e.MarginBounds.Height - m_PrintBitmap.Height) \ 2)
        e.Graphics.DrawImage(m_PrintBitmap, x, y)
        With e.Graphics
            Dim PrintFont As New Font("Arial", 9)
            If CkShowItemNo.Checked Then
                .DrawString(ItemBracodeNo, PrintFont, System.Drawing.Brushes.Black, New PointF(lblCategoryID.Location.X, lblCategoryID.Location.Y - lblCategoryID.Height))
            End If
            If ChItemName.Checked Then
                .DrawString(ItemBarcodeName, PrintFont, System.Drawing.Brushes.Black, New PointF(lblBarcodeName.Location.X, lblBarcodeName.Location.Y - lblBarcodeName.Height))
            End If
            If ChkTextInBarcode.Checked Then
                .DrawString(TxtBelow.Text, PrintFont, System.Drawing.Brushes.Black, New PointF(lblBarcodeNote.Location.X, lblBarcodeNote.Location.Y - lblBarcodeNote.Height))
            End If
            ' The price is drawn as the currency code, a space, and the price, for example "SAR
            ' 12.5".
            If ChPrice.Checked Then
                If CmbUnit.SelectedValue = 0 Then
                    .DrawString(CurrCode & " " & ItemPrice, PrintFont, System.Drawing.Brushes.Black, New PointF(lblPrice.Location.X, lblPrice.Location.Y - lblPrice.Height))
                Else
                    .DrawString(CurrCode & " " & ItemPrice, PrintFont, System.Drawing.Brushes.Black, New PointF(lblPrice.Location.X, lblPrice.Location.Y - lblPrice.Height))
                End If
            End If
            If ChOther.Checked Then
                .DrawString(TxtOtherData.Text, PrintFont, System.Drawing.Brushes.Black, New PointF(LblOtherDate.Location.X, LblOtherDate.Location.Y - LblOtherDate.Height))
            End If
            ' The weight and expiry items draw empty strings at their positions.
            If ChWeight.Checked Then
                .DrawString("", PrintFont, System.Drawing.Brushes.Black, New PointF(LblWeight.Location.X, LblWeight.Location.Y - LblWeight.Height))
            End If
            If ChExpireDate.Checked Then
                .DrawString("", PrintFont, System.Drawing.Brushes.Black, New PointF(LblExpired.Location.X, LblExpired.Location.Y - LblExpired.Height))
            End If
        End With

        ' Each document is one page. Repeats come from PrinterSettings.Copies, set in
        ' PrintBarcode.
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Reloads the grid unless Frm is "It". It enables multi-print only when rows exist and shows
    ''' the quantity total in TxtNo.
    ''' </summary>
    Public Sub DispalyData()
        Select Case Frm
            Case "It"

            Case Else
                LoadDisplyItemsDataPrint()
        End Select

        If DGVINVOICE.Rows.Count > 0 Then
            BtnPrintMul.Enabled = True
        Else
            BtnPrintMul.Enabled = False
        End If
        TxtNo.Text = SUMTotal(0)
    End Sub
    ''' <summary>
    ''' For each top-level Panel, moves children so they mirror across the panel's width. The new
    ''' Left is the panel width minus (Left + Width). For example, a width of 400 with Left 10 and
    ''' Width 100 gives 290. Top stays the same.
    ''' </summary>
    Public Sub flipflop()
        For Each ctl As Control In Me.Controls
            Dim orgCtl As Control = ctl
            orgCtl = Nothing
            For Each subctl As Control In ctl.Controls
                If TypeOf ctl Is Panel Then
                    For Each subAll As Control In ctl.Controls
                        With subAll
                            .Location = New Point(Val((ctl.Width) - (.Left + .Width)), .Top)
                        End With
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sums the Qty cells, skipping DBNull. The running total is kept in the string TN through Val
    ''' and rounded to 2 places. For example, a start of 0 with rows 3 and 2.5 returns 5.5.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String)
        For Each ro As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(ro.Cells("Qty").Value) Then

            Else
                TN = Val(ro.Cells("Qty").Value) + Val(TN)
            End If
        Next
        Return Math.Round(Val(TN), 2)
    End Function
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the grid query from Frm. "In" reads grouped stock from ViewIndexOfItems, and "Pu"
    ''' reads the lines of one invoice from ViewAllInvoice_InvoiceDetails. It then adds the unit
    ''' filter and the TyOr ordering. For any other Frm the query text stays empty, and the failure
    ''' is swallowed.
    ''' </summary>
    Public Function LoadDisplyItemsDataPrint()
        Try
            Dim SQLSelItem As String = ""
            Dim SQLSelItem1 As String = ""
            Dim SQLSelItem2 As String = ""
            Dim Costprice As String = ""
            Dim Sumcost As String = ""
            Dim SumNameItem As String = ""
            Dim ItemsData As String = ""
            Dim TitleUnit As String = ""
            Dim TitleGroup As String = ""
            Dim sqlConnection1 As New SqlConnection()
            sqlConnection1.ConnectionString = SqlConstring

            sqlConnection1.Open()
            ' A unit value of 0 means all units, so the UnitID condition is added only for a real
            ' selection.
            If CmbUnit.SelectedValue <> 0 Then
                SQLSelItem1 = " and UnitID=" & CmbUnit.SelectedValue & ""
            End If


            ' TyOr 0 orders by item code, 1 by the item name in the current language, and 2 by
            ' batch number.
            Select Case TyOr
                Case 0
                    SQLSelItem2 = " Order by ItemID"
                Case 1
                    Select Case currentLanguage
                        Case "ar-Sa"
                            SQLSelItem2 = " Order by ItemName"
                        Case "en-Us"
                            SQLSelItem2 = " Order by ItemNameEng"
                    End Select
                Case 2
                    SQLSelItem2 = " Order by BatchNo"
            End Select

            ' With ShowBatch set, the name gets colour and size appended unless the colour is '0'.
            ' Otherwise the batch is appended when present. For example, ItemName "Pen" with
            ' BatchNo "B7" becomes "Pen # B7".
            If Frm = "In" Then
                Select Case currentLanguage
                    Case "ar-Sa"
                        If ShowBatch Then
                            SumNameItem = "Case When  ColorName ='0' then ItemName  else ItemName +' # '+ ColorName + ' '+ SizeName end"
                        Else
                            SumNameItem = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                        End If
                        TitleUnit = "Units"
                        TitleGroup = "Groups"
                    Case "en-Us"
                        If ShowBatch Then
                            SumNameItem = "Case When  ColorNameEng ='0' then ItemNameEng  else ItemNameEng +' # '+ ColorNameEng + ' '+ SizeNameEng end"
                        Else
                            SumNameItem = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                        End If
                        TitleUnit = "UnitsEng"
                        TitleGroup = "GroupsEng"
                End Select

                ' InvoiceNo is placed into the WHERE text as it stands, so for "In" it must be
                ' empty or a valid condition fragment. Qty is the whole number of units in stock,
                ' for example FLOOR(25/12) = 2. PriceSalesTax adds AmountVan percent, for example
                ' 100 with 15 gives 115.00. The barcode is the unit barcode, or the item code when
                ' that is empty, wrapped in '!'.
                ItemsData = "Select ItemID as ItemIDB," & SumNameItem & " as ItemName," & TitleUnit & " as Unit, " & TitleGroup & " as Groups, Min(PriceSales) as PriceSales,Min(Round(PriceSales+(PriceSales*AmountVan*0.01),2)) as PriceSalesTax,Min(FLOOR(QuantityAv/Qty)) as Qty,UnitID  ,  case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode,UnitBarcode,BatchNo  from ViewIndexOfItems where BranchID=" & BranchID & " " & SQLSelItem1 & " " & InvoiceNo & " Group By ItemID,BatchNo,UnitBarcode,UnitID," & SumNameItem & "," & TitleUnit & "," & TitleGroup & SQLSelItem2 & ""
            ElseIf Frm = "Pu" Then

                Select Case currentLanguage
                    Case "ar-Sa"

                        SumNameItem = "ItemName"
                        TitleUnit = "Unit"
                        TitleGroup = "MName"
                    Case "en-Us"

                        SumNameItem = "ItemNameEng"
                        TitleUnit = "UnitEng"
                        TitleGroup = "MNameEng"
                End Select

                ' The sale price comes from UnitsItems for the same item, unit and branch. It
                ' falls back to 0 when there is no match. The taxed price reuses that expression
                ' and is rounded to 4 places.
                Costprice = "isnull((Select UnitSalesPrice from UnitsItems where UnitsItems.ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitsItems.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and UnitsItems.BranchID=ViewAllInvoice_InvoiceDetails.BranchID),0)"
                Sumcost = "Round(" & Costprice & "+(" & Costprice & "*AmountVan*0.01),4)"

                ' Qty is the quantity on the invoice line. The invoice is matched through the
                ' @InvoiceNo parameter rather than spliced text.
                ItemsData = "Select ItemID as ItemIDB," & SumNameItem & " as ItemName," & TitleUnit & " as Unit,(Select " & TitleGroup & "  from MainData where MainData.MDCode in (Select MDCodeGroup from Items where Items.ItemID= ViewAllInvoice_InvoiceDetails.ItemID)) as Groups," & Costprice & " as PriceSales," & Sumcost & " as PriceSalesTax,(Quantity) as Qty,UnitID ,(Select UnitBarcode from UnitsItems where UnitsItems.ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitsItems.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and UnitsItems.BranchID=ViewAllInvoice_InvoiceDetails.BranchID) as UnitBarcode,BatchNo from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceNo and BranchID=" & BranchID & " " & SQLSelItem1 & ""

            End If

            Dim AdBrand As New SqlDataAdapter(ItemsData, sqlConnection1)
            If Frm = "Pu" Then
                ' Only the "Pu" query refers to @InvoiceNo, so the parameter is added only for it.
                ' Nothing becomes "".
                AdBrand.SelectCommand.Parameters.AddWithValue("@InvoiceNo", If(InvoiceNo, ""))
            End If
            Tb.Clear()
            AdBrand.Fill(Tb, "BarCodeP")
            ' TyOr is compared as text here. Values "0" and "1" also sort the bound view, and "2"
            ' keeps the SQL order.
            If TyOr = "0" Then
                Tb.Tables("BarCodeP").DefaultView.Sort = "ItemIDB"
            ElseIf TyOr = "1" Then
                Tb.Tables("BarCodeP").DefaultView.Sort = "ItemName"
            End If
            ' Binding the table adds grid rows, which triggers RowsAdded to number the Sr column.
            DGVINVOICE.DataSource = Tb.Tables("BarCodeP")
            AdBrand.Dispose()
            sqlConnection1.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' The bitmap PrintBarcode captures for the PrintPage handler to draw.
    ''' </summary>
    Dim m_PrintBitmap As Bitmap
    ''' <summary>
    ''' Declared WithEvents, so the PrintPage handler attaches to each new PrintDocument that
    ''' PrintBarcode assigns here.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
    ''' <summary>
    ''' Prints one grid row through the already-loaded report. It queries that single item, unit and
    ''' batch, and calls PrintToPrinter NOP times, one copy each. For example, NOP "3" gives three
    ''' print jobs, and Val("") = 0 gives none. The shown ItemID gets "-batch" or "-unitbarcode"
    ''' appended, for example "A1-B7".
    ''' </summary>
    Public Function BtnPrintItemBarcode(ByVal NOP As String, ByVal ItemNo As String, ByVal UnID As String, ByVal BachNo As String)
        Dim SumCostEnd As String = ""
        ' When ShowTax is "True", the price includes AmountVan percent, rounded to 4 places.
        If ShowTax = "True" Then
            SumCostEnd = "Min(Round(PriceSales+(PriceSales*AmountVan*0.01),4))"
        Else
            SumCostEnd = "Min(Round(PriceSales,4))"
        End If
        Dim SqlSelectBrand As String = ""
        Dim NameItem As String = ""
        Select Case currentLanguage
            Case "ar-Sa"
                NameItem = "ItemName"
            Case "en-Us"
                NameItem = "ItemNameEng"
        End Select

        SqlSelectBrand = "Select Case when BatchNo<> '' then ItemID +'-' + BatchNo when UnitBarcode <>'' then ItemID +'-' + UnitBarcode else ItemID end as ItemID," & NameItem & " as ItemName, Case when BatchNo<>'' then '!'+BatchNo+'!' when UnitBarcode<>'' then '!'+UnitBarcode+'!' else '!'+ItemID+'!' end as Barcode," & SumCostEnd & " as PriceSales,@Location as Location,Min(CAST(Location AS NVARCHAR(Max))) as LocationItem,Min(CAST(OtherData AS NVARCHAR(Max))) as OtherData,ExpireDate from ViewIndexOfItems  where ItemID=@ItemNo and UnitID=@UnitID and BranchID=" & BranchID & " and BatchNo=@BatchNo Group By BranchID,ItemID,BatchNo,UnitBarcode,UnitID,ExpireDate," & NameItem & ""
        Dim SqlConn As New SqlConnection(SqlConstring)
        Dim AdBrand As New SqlDataAdapter(SqlSelectBrand, SqlConn)
        ' The note text goes in as the Location column. The other values are parameters, with
        ' Nothing replaced by "".
        AdBrand.SelectCommand.Parameters.AddWithValue("@Location", If(TxtBelow.Text, ""))
        AdBrand.SelectCommand.Parameters.AddWithValue("@UnitID", If(UnID, ""))
        AdBrand.SelectCommand.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
        AdBrand.SelectCommand.Parameters.AddWithValue("@BatchNo", If(BachNo, ""))
        Dim TbBrand As New DataSet
        Dim CmdBrnd As SqlCommandBuilder
        TbBrand.Clear()
        AdBrand.Fill(TbBrand, "ViewAllMovement")
        Report.SetDataSource(TbBrand)
        Report.PrintOptions.NoPrinter = False
        ' Uses the barcode printer name stored in the registry under "printbarcode".
        Report.PrintOptions.PrinterName = clsmain.GetRegValue(clsmain.GetApplicationName(), "printbarcode")
        For xZ As Double = 1 To Val(NOP)
            Report.PrintToPrinter(1, True, 0, 0)
        Next
        SqlConn.Close()
    End Function
    ''' <summary>
    ''' Needs a barcode printer in the registry. Every row with a positive Qty is printed Qty times.
    ''' A registry TypeBarcode of "False" uses the drawn-label path, and any other value, including
    ''' empty, uses BarcodeItems.rpt. All errors are swallowed, so a failure stops the remaining
    ''' rows silently.
    ''' </summary>
    Private Sub BtnPrintMul_Click(sender As Object, e As EventArgs) Handles BtnPrintMul.Click
        Try
            If clsmain.GetRegValue(clsmain.GetApplicationName(), "printbarcode") = "" Then
                MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                Exit Sub
            End If
            If clsmain.GetRegValue(clsmain.GetApplicationName(), "TypeBarcode") = "False" Then
                For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                    If Not ROW.IsNewRow Then
                        If Val(ROW.Cells("Qty").Value.ToString) > 0 Then
                            ' The code to encode is the batch number first, then the unit barcode,
                            ' then the item code. For example, an empty batch with unit barcode
                            ' "628100" encodes "628100".
                            If ROW.Cells("BatchNo").Value.ToString <> "" Then
                                ItemBracodeNo = ROW.Cells("BatchNo").Value.ToString
                            ElseIf ROW.Cells("UnitBarcode").Value.ToString <> "" Then
                                ItemBracodeNo = ROW.Cells("UnitBarcode").Value.ToString
                            Else
                                ItemBracodeNo = ROW.Cells("ItemIDB").Value.ToString
                            End If
                            ItemBarcodeName = ROW.Cells("ItemName").Value.ToString
                            If ShowTax = "True" Then
                                ItemPrice = Math.Round(Val(ROW.Cells("PriceSalesTax").Value.ToString), 4)
                            Else
                                ItemPrice = Math.Round(Val(ROW.Cells("PriceSales").Value.ToString), 4)
                            End If
                            ' BtnRun must run before PrintBarcode, because PrintBarcode captures
                            ' the image BtnRun puts in barcodeNew.
                            BtnRun()
                            PrintBarcode(Val(ROW.Cells("Qty").Value.ToString))
                        End If
                    End If
                Next
            Else
                ' The report file is loaded once, before the loop, since BtnPrintItemBarcode uses
                ' Report without loading it.
                Report.Load(Application.StartupPath & "\BarcodeItems.rpt")
                For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                    If Not ROW.IsNewRow Then
                        If Val(ROW.Cells("Qty").Value.ToString) > 0 Then
                            BtnPrintItemBarcode(Val(ROW.Cells("Qty").Value.ToString), ROW.Cells("ItemIDB").Value.ToString, ROW.Cells("UnitID").Value.ToString, ROW.Cells("BatchNo").Value.ToString)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Encodes ItemBracodeNo into barcodeNew using the form's size, alignment and rotation
    ''' settings. It then resizes the picture box to the image and centres it in GroupBox2. A
    ''' non-numeric size makes the conversion throw, and the outer Catch leaves the previous image
    ''' in place.
    ''' </summary>
    Public Function BtnRun()
        Try
            Dim sizeW As Integer
            Dim sizeH As Integer
            ' Sizes are the entered values times 50, with the string converted implicitly. For
            ' example, "2" becomes 100.
            sizeW = Convert.ToInt32(txtWidth.Text.Trim * 50)
            sizeH = Convert.ToInt32(txtHeight.Text.Trim * 50)

            Dim align As AlignmentPositions = AlignmentPositions.CENTER
            ' Index 0 means centre and 1 means left. Any other index, including -1 with no
            ' selection, means right.
            Select Case cbBarcodeAlign.SelectedIndex
                Case ("0")
                    align = AlignmentPositions.CENTER
                Case ("1")
                    align = AlignmentPositions.LEFT
                Case Else
                    align = AlignmentPositions.RIGHT
            End Select
            ' Codes shorter than 4 characters use encoder entry 15, and the rest use entry 18.
            ' This overrides whatever type the user picked.
            If Len(ItemBracodeNo) < 4 Then
                cbEncodeType.SelectedIndex = 15
            Else
                cbEncodeType.SelectedIndex = 18
            End If
            Dim iType As BarcodeLib.TYPE = BarcodeLib.TYPE.UNSPECIFIED
            ' Matches the combo entry's text against the names below. With no match, iType stays
            ' UNSPECIFIED and nothing is encoded.
            Select Case cbEncodeType.SelectedItem.ToString.Trim
                Case "UPC-A"
                    iType = BarcodeLib.TYPE.UPCA
                Case "UPC-E"
                    iType = BarcodeLib.TYPE.UPCE
                Case "UPC 2 Digit Ext."
                    iType = BarcodeLib.TYPE.UPC_SUPPLEMENTAL_2DIGIT
                Case "UPC 5 Digit Ext."
                    iType = BarcodeLib.TYPE.UPC_SUPPLEMENTAL_5DIGIT
                Case "EAN-13"
                    iType = BarcodeLib.TYPE.EAN13
                Case "JAN-13"
                    iType = BarcodeLib.TYPE.JAN13
                Case "EAN-8"
                    iType = BarcodeLib.TYPE.EAN8
                Case "ITF-14"
                    iType = BarcodeLib.TYPE.ITF14
                Case "Codabar"
                    iType = BarcodeLib.TYPE.Codabar
                Case "PostNet"
                    iType = BarcodeLib.TYPE.PostNet
                Case "Bookland/ISBN"
                    iType = BarcodeLib.TYPE.BOOKLAND
                Case "Code 11"
                    iType = BarcodeLib.TYPE.CODE11
                Case "Code 39"
                    iType = BarcodeLib.TYPE.CODE39
                Case "Code 39 Extended"
                    iType = BarcodeLib.TYPE.CODE39Extended
                Case "Code 93"
                    iType = BarcodeLib.TYPE.CODE93
                Case "LOGMARS"
                    iType = BarcodeLib.TYPE.LOGMARS
                Case "MSI"
                    iType = BarcodeLib.TYPE.MSI_Mod10
                Case "Interleaved 2 of 5"
                    iType = BarcodeLib.TYPE.Interleaved2of5
                Case "Standard 2 of 5"
                    iType = BarcodeLib.TYPE.Standard2of5
                Case "Code 128"
                    iType = BarcodeLib.TYPE.CODE128
                Case "Code 128-A"
                    iType = BarcodeLib.TYPE.CODE128A
                Case "Code 128-B"
                    iType = BarcodeLib.TYPE.CODE128B
                Case "Code 128-C"
                    iType = BarcodeLib.TYPE.CODE128C
                Case "Telepen"
                    iType = BarcodeLib.TYPE.TELEPEN
                Case Else
            End Select

            Try
                If iType <> BarcodeLib.TYPE.UNSPECIFIED Then
                    b.IncludeLabel = True
                    b.Alignment = align
                    ' Parsed with ignoreCase True, so the list entry's spelling case does not
                    ' matter.
                    b.RotateFlipType = [Enum].Parse(GetType(System.Drawing.RotateFlipType), cbRotateFlip.SelectedItem.ToString, True)

                    b.LabelPosition = LabelPositions.TOPCENTER
                    ' Black bars on white at the computed pixel size, with the human-readable
                    ' label above the bars.
                    barcodeNew.Image = b.Encode(iType, ItemBracodeNo, Color.Black, Color.White, sizeW, sizeH)
                    lblEncodingTime.Text = "(" & Math.Round(b.EncodingTime, 0, MidpointRounding.AwayFromZero).ToString() & "ms)"
                    ' Shows the library's encoded value for the text that was just encoded.
                    txtEncoded.Text = b.EncodedValue
                End If

                ' This runs even when nothing was encoded, using whatever image is present. That
                ' is why Load puts a placeholder image in place.
                barcodeNew.Width = barcodeNew.Image.Width
                barcodeNew.Height = barcodeNew.Image.Height

                ' Centres the box in GroupBox2. For example, group X 10 and width 300 with an
                ' image 100 wide give 10 + 150 - 50 = 110.
                barcodeNew.Location = New Point(GroupBox2.Location.X + (GroupBox2.Width / 2) - (barcodeNew.Width / 2), GroupBox2.Location.Y + (GroupBox2.Height / 2) - (barcodeNew.Height / 2))
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Prints the current barcode image Qty times on the registry barcode printer. The page has
    ''' zero margins and a custom paper size of the G sizes times 50. PaperSize uses hundredths of
    ''' an inch, so "2" becomes 100, one inch. A quantity outside the Short range fails the Copies
    ''' assignment, and nothing prints.
    ''' </summary>
    Public Sub PrintBarcode(ByVal Qty As String)
        Try

            m_PrintBitmap = GetFormImage()
            m_PrintDocument = New PrintDocument
            m_PrintDocument.PrinterSettings.Copies = Qty
            m_PrintDocument.PrinterSettings.PrinterName = clsmain.GetRegValue(clsmain.GetApplicationName(), "printbarcode")
            m_PrintDocument.DefaultPageSettings.Margins.Top = 0
            m_PrintDocument.DefaultPageSettings.Margins.Right = 0
            m_PrintDocument.DefaultPageSettings.Margins.Bottom = 0
            m_PrintDocument.DefaultPageSettings.Margins.Left = 0
            m_PrintDocument.DefaultPageSettings.PaperSize = New PaperSize("Custom", Val(txtWidthG.Text) * 50, Val(txtHeightG.Text) * 50)
            ' Printing raises PrintPage. PrintPage reads m_PrintBitmap and the current item
            ' fields, so these must not change before Print returns.
            m_PrintDocument.Print()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the invoice number, source form code and sort type in the shared values. Call it
    ''' before the form loads, because Load builds the grid from them.
    ''' </summary>
    Public Sub GetAllNo(ByVal InvoiceNoR As String, ByVal FrmR As String, ByVal TyR As String)
        InvoiceNo = InvoiceNoR
        Frm = FrmR
        TyOr = TyR
    End Sub
    ''' <summary>
    ''' Recomputes the quantity total on every row paint, so TxtNo follows edits to Qty cells.
    ''' </summary>
    Private Sub DGVINVOICE_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        Try
            TxtNo.Text = SUMTotal(0)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Renumbers Sr from 1 over all rows except the new-row placeholder each time rows are added.
    ''' For example, three rows get 1, 2, 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Nu As Integer = 1

            For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                If Not ROW.IsNewRow Then
                    ROW.Cells("Sr").Value = Nu
                    Nu += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A committed unit change rebuilds the grid with the new UnitID filter.
    ''' </summary>
    Private Sub CmbUnit_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnit.SelectionChangeCommitted
        DispalyData()
    End Sub
    ''' <summary>
    ''' Runs only when the grid has rows. A registry ChprintBarcode value that converts to True
    ''' opens a report preview and needs no printer. Otherwise a barcode printer is required and the
    ''' labels print directly. A value that cannot convert to Boolean throws, and the Catch swallows
    ''' it.
    ''' </summary>
    Private Sub BtnStandBarcode_Click(sender As Object, e As EventArgs) Handles BtnStandBarcode.Click
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                If clsmain.GetRegValue(clsmain.GetApplicationName(), "ChprintBarcode") Then
                    BTNPRINTEDBARCODEREPORT()
                Else
                    If clsmain.GetRegValue(clsmain.GetApplicationName(), "printbarcode") = "" Then
                        MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                        Exit Sub
                    End If
                    BTNPRINTEDBARCODE()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a comma list of quoted item codes in reverse row order. For example, rows A, B, C
    ''' give 'C','B','A'. A failure partway returns the list built so far.
    ''' </summary>
    Public Function GetItemNo()
        Dim NoItem As Object
        Try
            NoItem = ""
            For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                If NoItem = "" Then
                    NoItem = "'" & ROW.Cells("ItemIDB").Value.ToString & "'"
                Else
                    NoItem = "'" & ROW.Cells("ItemIDB").Value.ToString & "'," & NoItem.ToString
                End If
            Next
        Catch ex As Exception

        End Try
        Return NoItem
    End Function
    Private Function GetItemNoParameters(ByVal Parameters As List(Of SqlParameter)) As String
        Dim Names As New List(Of String)
        For Each ROW As DataGridViewRow In DGVINVOICE.Rows
            Dim Name As String = "@ItemNo" & Parameters.Count
            Parameters.Add(New SqlParameter(Name, Convert.ToString(ROW.Cells("ItemIDB").Value)))
            Names.Add(Name)
        Next
        Return String.Join(",", Names)
    End Function
    ''' <summary>
    ''' Builds one label row per grid item and unit from ViewUnits. Each row has a 2-place price,
    ''' the company name as Location, and the earliest ExpireDate in the branch. The rows are
    ''' printed once directly through BarcodeItemsStandGroup1.rpt when the registry StandBarcode is
    ''' "True", and through BarcodeItemsStand1.rpt otherwise.
    ''' </summary>
    Public Sub BTNPRINTEDBARCODE()
        Try
            Dim ds As New DataSet
            Dim Ad As SqlDataAdapter
            Dim Com As SqlCommandBuilder

            Dim NameUnit As String = ""
            Dim NameGroup As String = ""
            Dim ItemName As String = ""
            Dim ItemPrice As String = ""
            Dim CompanyName As String = ""

            Select Case currentLanguage
                Case "ar-Sa"
                    ItemName = "ItemName"
                    NameUnit = "MName"
                    NameGroup = "Groups"
                Case "en-Us"
                    ItemName = "ItemNameEng"
                    NameUnit = "MNameEng"
                    NameGroup = "GroupsEng"
            End Select

            ' Same tax rule as the other queries, but rounded to 2 places here.
            If ShowTax = "True" Then
                ItemPrice = "Min(Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2))"
            Else
                ItemPrice = "Min(Round(UnitSalesPrice,2))"
            End If
            If clsmain.GetRegValue(clsmain.GetApplicationName(), "CompanyName") = "" Then
                CompanyName = ""
            Else
                CompanyName = clsmain.GetRegValue(clsmain.GetApplicationName(), "CompanyName")
            End If
            Dim whereCmbUnit As String = ""
            If CmbUnit.SelectedValue <> 0 Then
                whereCmbUnit = " and UnitID=" & CmbUnit.SelectedValue & ""
            End If
            Dim ItemNoParams As New List(Of SqlParameter)

            ' UnitID is both selected and grouped, so each unit of an item becomes its own label
            ' row.
            Ad = New SqlDataAdapter("Select " & _
                                    "UnitID," & _
                                    "ItemID," & _
                                    "" & ItemName & " as ItemName," & _
                                    "" & NameUnit & " as Units," & _
                                    "" & NameGroup & " as Groups, " & _
                                    "Case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & _
                                    "" & ItemPrice & " as PriceAverage," & _
                                    "@Location as Location," & _
                                    "Min(CAST(Location AS NVARCHAR(Max))) as LocationItem," & _
                                    "Min(CAST(OtherData AS NVARCHAR(Max))) as OtherData," & _
                                    "(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate" & _
                                    " from ViewUnits  where ItemID in (" & GetItemNoParameters(ItemNoParams) & ") and BranchID=" & BranchID & " " & whereCmbUnit & " Group By BranchID,ItemID,UnitBarcode,UnitID," & ItemName & "," & NameUnit & "," & NameGroup & " " _
                                    , SqlConstring)
            ' The IN list parameters are added after @Location. Their names were generated while
            ' the SQL text above was built.
            Ad.SelectCommand.Parameters.AddWithValue("@Location", If(CompanyName, ""))
            Ad.SelectCommand.Parameters.AddRange(ItemNoParams.ToArray())
            Com = New SqlCommandBuilder(Ad)
            ds.Clear()
            Ad.Fill(ds, "ViewIndexOfItems")
            Dim FrmRepName As String = ""
            Dim RepName As String = ""
            If clsmain.GetRegValue(clsmain.GetApplicationName(), "StandBarcode") = "True" Then
                RepName = Application.StartupPath & "\BarcodeItemsStandGroup1.rpt"
            Else
                RepName = Application.StartupPath & "\BarcodeItemsStand1.rpt"
            End If
            Report.Load(RepName)
            Report.SetDataSource(ds)

            ' Print Directly to the Printer
            Report.PrintOptions.NoPrinter = False
            Report.PrintOptions.PrinterName = clsmain.GetRegValue(clsmain.GetApplicationName(), "printbarcode")
            Report.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same label query as BTNPRINTEDBARCODE, but it opens the result in the report viewer form
    ''' instead of sending it to the printer. It uses BarcodeItemsStandGroup.rpt or
    ''' BarcodeItemsStand.rpt.
    ''' </summary>
    Public Sub BTNPRINTEDBARCODEREPORT()
        Try
            Dim ds As New DataSet
            Dim Ad As SqlDataAdapter
            Dim Com As SqlCommandBuilder

            Dim NameUnit As String = ""
            Dim NameGroup As String = ""
            Dim ItemName As String = ""
            Dim ItemPrice As String = ""
            Dim CompanyName As String = ""


            Select Case currentLanguage
                Case "ar-Sa"
                    ItemName = "ItemName"
                    NameUnit = "MName"
                    NameGroup = "Groups"
                Case "en-Us"
                    ItemName = "ItemNameEng"
                    NameUnit = "MNameEng"
                    NameGroup = "GroupsEng"
            End Select

            If ShowTax = "True" Then
                ItemPrice = "Min(Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2))"
            Else
                ItemPrice = "Min(Round(UnitSalesPrice,2))"
            End If
            If clsmain.GetRegValue(clsmain.GetApplicationName(), "CompanyName") = "" Then
                CompanyName = ""
            Else
                CompanyName = clsmain.GetRegValue(clsmain.GetApplicationName(), "CompanyName")
            End If
            Dim whereCmbUnit As String = ""
            If CmbUnit.SelectedValue <> 0 Then
                whereCmbUnit = " and UnitID=" & CmbUnit.SelectedValue & ""
            End If
            Dim ItemNoParams As New List(Of SqlParameter)

            ' This query neither selects nor groups by UnitID, so units of one item that share a
            ' UnitBarcode collapse into one row.
            Ad = New SqlDataAdapter("Select " & _
                                    "ItemID," & _
                                    "" & ItemName & " as ItemName," & _
                                    "" & NameUnit & " as Units," & _
                                    "" & NameGroup & " as Groups, " & _
                                    "Case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & _
                                    "" & ItemPrice & " as PriceAverage," & _
                                    "@Location as Location," & _
                                    "Min(CAST(Location AS NVARCHAR(Max))) as LocationItem," & _
                                    "Min(CAST(OtherData AS NVARCHAR(Max))) as OtherData," & _
                                    "(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate" & _
                                    " from ViewUnits  where ItemID in (" & GetItemNoParameters(ItemNoParams) & ") and BranchID=" & BranchID & " " & whereCmbUnit & " Group By BranchID,ItemID,UnitBarcode," & ItemName & "," & NameUnit & "," & NameGroup & "" _
                                    , SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@Location", If(CompanyName, ""))
            Ad.SelectCommand.Parameters.AddRange(ItemNoParams.ToArray())
            Com = New SqlCommandBuilder(Ad)
            ds.Clear()
            Ad.Fill(ds, "ViewIndexOfItems")
            Dim FrmRepName As String = ""
            Dim RepName As String = ""
            If clsmain.GetRegValue(clsmain.GetApplicationName(), "StandBarcode") = "True" Then
                RepName = Application.StartupPath & "\BarcodeItemsStandGroup.rpt"
            Else
                RepName = Application.StartupPath & "\BarcodeItemsStand.rpt"
            End If
            ' Passes the empty title, the dataset, the report file and the table name to
            ' SetvaluesForReport, then shows FrmMainReport without waiting for it to close.
            Dim Prinf As New Reports.ClsReport
            Prinf.SetvaluesForReport(FrmRepName, ds, RepName, "ViewIndexOfItems")
            Dim frmR As New Reports.FrmMainReport
            frmR.Show()
        Catch ex As Exception

        End Try
    End Sub


End Class
