' Builds a depreciation schedule for one fixed asset in the "Assets" table of Tb1 and writes it to
' FxiedAssetsDetails. FillGridAccount reloads the table's columns and then runs the steps in a
' fixed order. GetDepractionAssets generates periods for the purchase price. GetDepractionAdd
' appends schedules for the additions listed in DataGridView1. SumDeprationAssetsMain merges rows
' that end on the same date, and SAVERECORDDEIALS replaces the stored rows. The steps share Tb1
' and the form controls TxtPer (annual rate in percent), CmbType (period length) and CmbTypeDep
' (depreciation method).
Imports System.Data.SqlClient
Partial Public Class FrmFxiedAsset
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one row per period, starting at DTSt with cost Price, until the remaining book value
    ''' rounds to 1 or less. Any residual up to 1 is therefore left undepreciated. Amounts are held
    ''' as strings and converted with Val at each use.
    ''' </summary>
    Public Sub GetDepractionAssets(DTSt As String, Price As String)
        Try

            Dim DateStr As String = DTSt
            Dim AddDate As String = ""
            Dim Dateend As String = ""
            Dim AccAmount As String = Val(TxtPer.Text)
            Dim Fixed As String = Val(Price)
            Dim SumPer As String = "0"
            Dim SumAdd As String = "0"
            Dim SumDep As String = "0"
            Dim SumBook As String = Val(Price)

            ' First period end is one month (CmbType 0) or one year after the start, minus one
            ' day. For example, 2024/01/15 gives 2024/02/14. The yearly branches recompute Dateend
            ' inside their loops.
            If CmbType.SelectedIndex = 0 Then
                Dateend = Format(DateAdd("M", 1, DateStr), "yyyy/MM/dd")
            Else
                Dateend = Format(DateAdd("yyyy", 1, DateStr), "yyyy/MM/dd")

            End If
            Dateend = Format(DateAdd("d", -1, Dateend), "yyyy/MM/dd")
            Dim CountIsr As Integer = 0
            Dim DateAddCount As String = 0

            ' CmbTypeDep 0 depreciates the original cost by a fixed amount each period. Any other
            ' index applies the rate to the previous closing book value and folds grid additions
            ' into the same rows.
            If CmbTypeDep.SelectedIndex = 0 Then
                If CmbType.SelectedIndex = 0 Then
                    ' Monthly periods take a twelfth of the annual rate. For Price 12000 at 10%,
                    ' RateDep is 0.83 and Amount is 12000*10/100/12 = 10 per month.
                    CountIsr = 12
                    While Math.Round(Val(SumBook), 2) > 1
                        Dim row As DataRow = Tb1.Tables("Assets").NewRow
                        row("FromDate") = DateStr
                        row("ToDate") = Dateend
                        row("RateDep") = Math.Round(Val(AccAmount) / CountIsr, 2)
                        row("Amount") = Math.Round(Val(Fixed * AccAmount) / 100 / CountIsr, 2)
                        ' The last period is capped at the remaining book value so BookingAss
                        ' never goes below zero.
                        If Val(SumBook) < Val(row("Amount")) Then row("Amount") = Math.Round(Val(SumBook), 2)
                        row("AmountPer") = Math.Round(Val(SumPer), 2)
                        ' AmountPer is the accumulated depreciation before this period, and
                        ' AmountCurr is the accumulated depreciation including it.
                        row("AmountCurr") = Math.Round(Val(row("Amount")) + Val(row("AmountPer")), 2)
                        row("BookingAss") = Math.Round(Val(Fixed) - Val(row("AmountCurr")), 2)
                        row("AddAmount") = 0
                        row("CloV") = 0

                        SumPer = SumPer + row("Amount")
                        SumBook = row("BookingAss")
                        Tb1.Tables("Assets").Rows.Add(row)

                        ' The next period starts one month later and ends the day before the month
                        ' after that.
                        DateStr = Format(DateAdd("m", 1, DateStr), "yyyy/MM/dd")
                        Dateend = Format(DateAdd("m", 1, DateStr), "yyyy/MM/dd")
                        Dateend = Format(DateAdd("d", -1, Dateend), "yyyy/MM/dd")
                    End While
                Else
                    While Math.Round(Val(SumBook), 2) > 1
                        ' Counts the months left in the calendar year, including the start month.
                        ' This requires DateStr in "yyyy/MM/dd" form so that characters 5-6 are
                        ' the month. A start of 2024/04/01 gives 9 months, ending 2024/12/31, with
                        ' Amount 12000*10/100/12*9 = 900.
                        CountIsr = 13 - Val(DateStr.Substring(5, 2))
                        Dim row As DataRow = Tb1.Tables("Assets").NewRow
                        Dateend = Format(DateAdd("m", CountIsr, DateStr), "yyyy/MM/dd")
                        Dateend = Format(DateAdd("d", -1, Dateend), "yyyy/MM/dd")
                        row("FromDate") = DateStr
                        row("ToDate") = Dateend
                        row("RateDep") = Math.Round(Val(AccAmount), 2)
                        row("Amount") = Math.Round(Val(Fixed * AccAmount) / 100 / 12 * CountIsr, 2)
                        If Val(SumBook) < Val(row("Amount")) Then row("Amount") = Math.Round(Val(SumBook), 2)
                        row("AmountPer") = Math.Round(Val(SumPer), 2)
                        row("AmountCurr") = Math.Round(Val(row("Amount")), 2) + Math.Round(Val(row("AmountPer")), 2)
                        row("BookingAss") = Math.Round(Val(Fixed), 2) - Math.Round(Val(row("AmountCurr")), 2)
                        row("AddAmount") = 0
                        row("CloV") = 0

                        SumPer = SumPer + row("Amount")
                        SumBook = row("BookingAss")
                        Tb1.Tables("Assets").Rows.Add(row)

                        ' Moves to the next 1 January. The Dateend set here is overwritten at the
                        ' top of the loop, so later periods get CountIsr 12.
                        DateStr = Format(DateAdd("m", CountIsr, DateStr), "yyyy/MM/dd")
                        Dateend = Format(DateAdd("m", 12, DateStr), "yyyy/MM/dd")
                        Dateend = Format(DateAdd("d", -1, Dateend), "yyyy/MM/dd")
                    End While
                End If
            Else
                ' This is the base the rate is applied to. After each period it becomes that
                ' period's closing book value, which makes the charge shrink year by year.
                Dim BookinAmount As String = Val(Fixed)

                While Math.Round(Val(SumBook), 2) > 1
                    CountIsr = 13 - Val(DateStr.Substring(5, 2))
                    Dim row As DataRow = Tb1.Tables("Assets").NewRow
                    Dateend = Format(DateAdd("m", CountIsr, DateStr), "yyyy/MM/dd")
                    Dateend = Format(DateAdd("d", -1, Dateend), "yyyy/MM/dd")
                    row("FromDate") = DateStr
                    row("ToDate") = Dateend
                    row("RateDep") = Math.Round(Val(AccAmount), 2)
                    ' Scans the grid for additions dated inside this period. Each match gets
                    ' depreciation for only the months it was held in the period.
                    SumDep = 0
                    For dd = 0 To DataGridView1.Rows.Count - 1
                        If DataGridView1.Rows(dd).Cells("DateAddGr").Value >= row("FromDate") And DataGridView1.Rows(dd).Cells("DateAddGr").Value <= row("ToDate") Then
                            AddDate = DataGridView1.Rows(dd).Cells("DateAddGr").Value
                            ' Counts months inclusive of both ends. An addition on 2024/10/05 with
                            ' ToDate 2024/12/31 gives 2+1 = 3 months, so 1200 at 10% yields
                            ' 1200*10/100/12*3 = 30.
                            DateAddCount = DateDiff("M", AddDate, row("ToDate")) + 1
                            SumDep = Val(Val(DataGridView1.Rows(dd).Cells("PriceAdded").Value) * Val(AccAmount) / 100 / 12 * DateAddCount)
                            ' SumAdd keeps the running total of additions. From this period on,
                            ' they raise the book value.
                            SumAdd = Math.Round(Val(SumAdd) + Val(DataGridView1.Rows(dd).Cells("PriceAdded").Value), 2)
                        End If
                    Next
                    ' The charge is the base times the rate prorated by CountIsr months, plus the
                    ' partial-period charge on additions.
                    row("Amount") = Math.Round(Val(BookinAmount * AccAmount) / 100 / 12 * CountIsr + Val(SumDep), 2)
                    row("AmountPer") = Math.Round(Val(SumPer), 2)
                    row("AmountCurr") = Math.Round(Val(row("Amount")) + Val(row("AmountPer")), 2)
                    ' Book value is cost plus additions to date minus accumulated depreciation.
                    row("BookingAss") = Math.Round(Val(Fixed) + Val(SumAdd) - Val(row("AmountCurr")), 2)
                    row("AddAmount") = 0
                    row("CloV") = 0

                    SumPer = SumPer + row("Amount")
                    SumBook = row("BookingAss")
                    BookinAmount = row("BookingAss")
                    Tb1.Tables("Assets").Rows.Add(row)

                    DateStr = Format(DateAdd("m", CountIsr, DateStr), "yyyy/MM/dd")
                    Dateend = Format(DateAdd("m", 12, DateStr), "yyyy/MM/dd")
                    Dateend = Format(DateAdd("d", -1, Dateend), "yyyy/MM/dd")
                End While

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs only for the straight-line method. Each grid addition gets its own schedule, starting
    ''' on its DateAddGr date with PriceAdded as cost. These rows are appended to the same table and
    ''' combined later by SumDeprationAssetsMain.
    ''' </summary>
    Public Sub GetDepractionAdd()
        Try
            If CmbTypeDep.SelectedIndex = 0 Then
                For DG = 0 To DataGridView1.Rows.Count - 1
                    GetDepractionAssets(DataGridView1.Rows(DG).Cells("DateAddGr").Value, Val(DataGridView1.Rows(DG).Cells("PriceAdded").Value))
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' For each row with a non-blank ToDate, adds the amounts of every other row with the same
    ''' ToDate into it. It then blanks those rows' ToDate, so they are neither merged again nor
    ''' saved. For example, a main row with Amount 10 and an addition row with Amount 1, both ending
    ''' 2024/12/31, become one row with Amount 11.
    ''' </summary>
    Public Function SumDeprationAssetsMain()

        Dim SumAmount As String, SumAmountPer As String, SumAmountCurr As String, SumBookingAss As String

        For i = 0 To Tb1.Tables("Assets").Rows.Count - 1
            ' Totals restart for each target row, so only rows matching row i are summed into it.
            SumAmount = 0 : SumAmountPer = 0 : SumAmountCurr = 0 : SumBookingAss = 0
            If Tb1.Tables("Assets").Rows(i).Item("ToDate") <> "" Then
                For d = 0 To Tb1.Tables("Assets").Rows.Count - 1
                    If Not i = d And Tb1.Tables("Assets").Rows(i).Item("ToDate") = Tb1.Tables("Assets").Rows(d).Item("ToDate") Then
                        SumAmount = SumAmount + Val(Tb1.Tables("Assets").Rows(d).Item("Amount"))
                        SumAmountPer = SumAmountPer + Val(Tb1.Tables("Assets").Rows(d).Item("AmountPer"))
                        SumAmountCurr = SumAmountCurr + Val(Tb1.Tables("Assets").Rows(d).Item("AmountCurr"))
                        SumBookingAss = SumBookingAss + Val(Tb1.Tables("Assets").Rows(d).Item("BookingAss"))
                        ' Blanking ToDate marks the row as merged. The outer check then skips it
                        ' when its turn as row i comes.
                        Tb1.Tables("Assets").Rows(d).Item("ToDate") = ""
                    End If

                Next
                Tb1.Tables("Assets").Rows(i).Item("Amount") = Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("Amount")) + Val(SumAmount), 2)
                Tb1.Tables("Assets").Rows(i).Item("AmountPer") = Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("AmountPer")) + Val(SumAmountPer), 2)
                Tb1.Tables("Assets").Rows(i).Item("AmountCurr") = Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("AmountCurr")) + Val(SumAmountCurr), 2)
                Tb1.Tables("Assets").Rows(i).Item("BookingAss") = Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("BookingAss")) + Val(SumBookingAss), 2)
            End If
        Next
    End Function
    ''' <summary>
    ''' The query supplies the table's columns, aliased to the names the generator writes. Tb1.Clear
    ''' removes any earlier schedule before the fill.
    ''' </summary>
    Private Sub FillGridAccount()

        Try
            Dim str As String = ""
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring

            Cn.Open()
            str = "Select FromDate,ToDate,AccAmount as RateDep,AccAmount as Amount ,AccAmount as AmountPer,AccAmount as AmountCurr,AccAmount as BookingAss,0 as CloV,AddAmount from FxiedAssetsDetails Where ID=0"
            Dim Adp As New SqlDataAdapter(str, Cn)
            Tb1.Clear()
            Adp.Fill(Tb1, "Assets")
            Cn.Close()

            ' Order matters. Both schedules must exist before merging, and merging must precede
            ' saving, because saving skips rows whose ToDate was blanked.
            GetDepractionAssets(DtStart.Text, Val(TxtPrice.Text))
            GetDepractionAdd()
            SumDeprationAssetsMain()

            SAVERECORDDEIALS()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replaces the stored schedule. It deletes every FxiedAssetsDetails row for asset TxtID in the
    ''' current BranchID, then inserts each row of the table with a non-blank ToDate. The delete
    ''' runs before and outside the Try.
    ''' </summary>
    Public Sub SAVERECORDDEIALS()
        Dim No As Integer
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring

        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Cn
        cmd.CommandType = CommandType.Text

        cmd.CommandText = "Delete  from FxiedAssetsDetails where AssetID=@AssetID and BranchID=" & BranchID & ""
        cmd.Parameters.AddWithValue("@AssetID", TxtID.Text)
        No = cmd.ExecuteNonQuery()
        Try
            If Tb1.Tables("Assets").Rows.Count > 0 Then
                For i As Integer = 0 To Tb1.Tables("Assets").Rows.Count - 1
                    If Tb1.Tables("Assets").Rows(i).Item("ToDate") <> "" Then
                        ' The same command is reused for every row, so its parameters, including
                        ' the delete's @AssetID, are cleared and added again.
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@AssetID", TxtID.Text)
                        cmd.Parameters.AddWithValue("@FromDate", Tb1.Tables("Assets").Rows(i).Item("FromDate").ToString)
                        cmd.Parameters.AddWithValue("@ToDate", Tb1.Tables("Assets").Rows(i).Item("ToDate").ToString)

                        ' An AssetNo is fetched before each insert and written into that row.
                        Dim AssetNo As String = Clsmain.MaxRecord4("FxiedAssetsDetails", "AssetNo", "BranchID", BranchID)
                        ' CalnderID selects which Clsmain conversion fills FromDateHi and
                        ' ToDateHi. Both branches build the same insert otherwise.
                        If CalnderID = 0 Then
                            cmd.Parameters.AddWithValue("@FromDateHi", CStr(Clsmain.ConvertDateCalendarH(Tb1.Tables("Assets").Rows(i).Item("FromDate").ToString)))
                            cmd.Parameters.AddWithValue("@ToDateHi", CStr(Clsmain.ConvertDateCalendarH(Tb1.Tables("Assets").Rows(i).Item("ToDate").ToString)))
                            ' Maps RateDep to RateM, Amount to AccAmount, AmountPer to PerAmount,
                            ' AmountCurr to NewAmount, BookingAss to BookAmount, SubAmount to 0,
                            ' Done to False, and FexidAmount to the price in TxtPrice. Numbers are
                            ' concatenated into the text, while dates go in as parameters.
                            cmd.CommandText = "INSERT INTO FxiedAssetsDetails ([AssetID]  ,[FromDate],[ToDate]  ,[RateM] ,[AccAmount]  ,[PerAmount] ,[NewAmount]    ,[BookAmount]  ,[AddAmount]    ,[SubAmount]   ,[Done]  ,[FexidAmount]   ,[FinancialID],[AssetNo],[BranchID],[FromDateHi],[ToDateHi]) values (@AssetID,@FromDate,@ToDate," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("RateDep").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("Amount").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("AmountPer").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("AmountCurr").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("BookingAss").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("AddAmount").ToString), 2) & ",0,'" & False & "'," & Val(TxtPrice.Text) & "," & FinancialID & "," & AssetNo & "," & BranchID & ",@FromDateHi,@ToDateHi)"
                        Else
                            cmd.Parameters.AddWithValue("@FromDateHi", CStr(Clsmain.ConvertDateCalendarG(Tb1.Tables("Assets").Rows(i).Item("FromDate").ToString)))
                            cmd.Parameters.AddWithValue("@ToDateHi", CStr(Clsmain.ConvertDateCalendarG(Tb1.Tables("Assets").Rows(i).Item("ToDate").ToString)))
                            cmd.CommandText = "INSERT INTO FxiedAssetsDetails ([AssetID]  ,[FromDate],[ToDate]  ,[RateM] ,[AccAmount]  ,[PerAmount] ,[NewAmount]    ,[BookAmount]  ,[AddAmount]    ,[SubAmount]   ,[Done]  ,[FexidAmount]   ,[FinancialID],[AssetNo],[BranchID],[FromDateHi],[ToDateHi]) values (@AssetID,@FromDate,@ToDate," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("RateDep").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("Amount").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("AmountPer").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("AmountCurr").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("BookingAss").ToString), 2) & "," & Math.Round(Val(Tb1.Tables("Assets").Rows(i).Item("AddAmount").ToString), 2) & ",0,'" & False & "'," & Val(TxtPrice.Text) & "," & FinancialID & "," & AssetNo & "," & BranchID & ",@FromDateHi,@ToDateHi)"

                        End If
                        No = cmd.ExecuteNonQuery()
                    End If
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
