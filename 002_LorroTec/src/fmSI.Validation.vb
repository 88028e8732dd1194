Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True when the sale's warranty type is one of the warranty types (a sale without one is given
    ''' "No warranty implied or given"); False stops the invoice loading.
    ''' </summary>
    Public Function CheckWarrantyExistInSalesInvoice(ByVal ExStockNumber As Integer) As Boolean
        Return CheckWarrantyExists(ExStockNumber)
    End Function

    ''' <summary>
    ''' Checks the sale before it is saved and marks each problem on its control with ErrorProvider1:
    ''' a sale type, a selling price above zero, the registration of a part exchange given an
    ''' allowance, and the company and loan amount of a sale on finance. True when nothing is marked.
    ''' </summary>
    Public Function ValidateSI() As Boolean
        Dim Valid As Boolean = True
        Dim Mark = Sub(Where As Control, Problem As String)
                       ErrorProvider1.SetError(Where, Problem)
                       Valid = False
                   End Sub
        ErrorProvider1.Clear()
        If Not radbtnTrade.Checked And Not radbtnRetail.Checked Then Mark(radbtnTrade, "Select a trade or a retail sale.")
        If Not IsNumeric(lblSellingPrice.Text) OrElse CDec(lblSellingPrice.Text) <= 0 Then Mark(lblSellingPrice, "A selling price above zero is needed.")
        If Not IsNumeric(lblPurchaser_ID.Text) Then Mark(btnPurchaser, "Select or add the purchaser.")
        If IsNumeric(tbSIPXAllowance.Text) AndAlso CDec(tbSIPXAllowance.Text) > 0 AndAlso Trim(tbPXReg.Text) = "" Then Mark(tbPXReg, "The part exchanged vehicle's registration is needed.")
        If radbtnFinanceYes.Checked Then
            If lblFinanceCo.Text = "" Then Mark(btnFinanceCo, "Select the finance company.")
            If Not IsNumeric(tbLoanAmount.Text) OrElse CDec(tbLoanAmount.Text) <= 0 Then Mark(tbLoanAmount, "Enter the amount lent.")
        End If
        Return Valid
    End Function

End Class
