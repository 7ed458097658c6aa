' Fills the receipt form's customer fields and amount due for one export record, where the amount
' due is the export total minus what was already received, customer returns and any deposit on the
' linked order.
Option Strict Off
Option Explicit On

Imports SMmodule.SMmodule

Partial Public Class frmReceiptBank
    Inherits Form

#Region "  Private "

	Private Sub ShowInvoiceBalance(ByVal e As String)
		Try
			Dim ItemInfo As EntityTier.ExportEntity = BussinessTier.ExportBus.GetItemByKey(e)
			Dim intCusTotal As Double 'Tonnage cua Order
			Dim intSaleReturn As Double 'Tonnage tra cua khach hang 
			Dim intNo As Double
            Dim Deposit As Double

			' 1.Load Customer infonmation
			intCusTotal = BussinessTier.ExportBus.GetAmountByKey(e)
			intSaleReturn = BussinessTier.ExportBus.GetSaleReturnAmount(e)
            txtObjectID.Enabled = False
            txtObjectID.Text = ItemInfo.CustomerID
            txtObjectID.Enabled = True
            txtObjectName.Text = ItemInfo.CustomerName
			txtObjectAddress.Text = ItemInfo.CustomerAddress

			' 2.Load number of customer;'
            intNo = intCusTotal - ItemInfo.ReceivedAmount - intSaleReturn
            Deposit = 0
            ' Without a matching order, Deposit stays zero.
            If BussinessTier.OrderBus.GetItemByKey(ItemInfo.OrderID) IsNot Nothing Then
                Deposit = BussinessTier.OrderBus.GetItemByKey(ItemInfo.OrderID).Deposit
            End If
            intNo = intNo - Deposit
			txtAmount.Text = mFormatNumber(intNo, 0)
		Catch ex As Exception
			' An error here leaves any fields already filled as they are.
			Call mShowException(ex)
		End Try
    End Sub
#End Region

End Class
