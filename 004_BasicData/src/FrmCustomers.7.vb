' Lets the customer form create customer records in bulk from accounts in the account tree, and
' enables or disables the identity number field. FillDataAccounts loads the accounts under one
' main account, asks the user once, then drives the form's own add, show and save routines for
' each matching row.
Option Compare Text

Imports Accounting
Imports System.Data.SqlClient
Imports Classes
Imports BasicData.ModBaiscData
Imports System.Drawing.Printing
Imports PointOfSales

Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    Private Sub FillDataAccounts(ByVal MainAccNo As String)
        Try
            Dim dsMain As New DataSet, MyMessage As String = ""
            ' Selects the accounts under the given main account, leaving out any AccID already
            ' linked in ProviderCustomers for this branch with FrmValueCust 0, so repeated runs
            ' skip accounts that already have a customer.
            Ad = New SqlClient.SqlDataAdapter("SELECT * FROM TreeAccount where MainAccountNo=@MainAccNo and AccID Not in (Select AccID from ProviderCustomers where BranchID=@BranchID and FrmValueCust=" & 0 & ") ", SqlConstring)
            ' A Nothing main account number is sent as an empty string.
            Ad.SelectCommand.Parameters.AddWithValue("@MainAccNo", If(MainAccNo, ""))
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            dsMain.Clear()
            Ad.Fill(dsMain, "TreeAcc")
            If dsMain.Tables("TreeAcc").Rows.Count > 0 Then
                Dim Mssg As String = CStr(MessageBox.Show(Clsmain.GetMsg("AddAccCustomer") & vbCrLf & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign))
                ' 6 is the value of DialogResult.Yes, so rows are processed only when the user
                ' answers Yes.
                If Mssg = 6 Then
                    For i As Integer = 0 To dsMain.Tables("TreeAcc").Rows.Count - 1
                        ' Only rows whose MainOrSub is 1 become customers; Val yields 0 for blank
                        ' or non-numeric text, so those rows are skipped.
                        If Val(dsMain.Tables("TreeAcc").Rows(i)("MainOrSub").ToString) = 1 Then
                            ' Each customer is started with BTNADDRECORD before its fields are
                            ' set, then shown and saved, so one account produces one saved record.
                            BTNADDRECORD()
                            TxtAccountNo.Text = dsMain.Tables("TreeAcc").Rows(i)("AccID").ToString
                            TxtCustomerNameArb.Text = dsMain.Tables("TreeAcc").Rows(i)("AccName").ToString
                            TxtCustomerNameEng.Text = dsMain.Tables("TreeAcc").Rows(i)("AccNameEng").ToString
                            TxtTaxNo.Text = dsMain.Tables("TreeAcc").Rows(i)("TaxNo").ToString
                            ShowDataReady(TxtAccountNo.Text)
                            SAVERECORD()
                            ' Records a balance of zeros for the new account in the current branch
                            ' and FinancialID.
                            Clsmain.UpdateBalance(0, 0, 0, dsMain.Tables("TreeAcc").Rows(i)("AccID").ToString, BranchID, FinancialID)
                        End If
                    Next i
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtTaxNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtTaxNo.TextChanged
    End Sub
    Private Sub CmbTypeDif_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbTypeDif.SelectedIndexChanged
        ' Runs only while BtnSave is enabled.
        If BtnSave.Enabled = True Then
            ' A type value of 0 clears and locks the identity number; any other value unlocks it
            ' and moves focus there.
            If CmbTypeDif.SelectedValue = 0 Then
                TxtIdnitityNo.Enabled = False
                TxtIdnitityNo.Text = ""
            Else
                TxtIdnitityNo.Enabled = True
                TxtIdnitityNo.Focus()
            End If
        End If
    End Sub
    Private Sub CmbSearch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbSearch.SelectedIndexChanged

    End Sub
End Class
