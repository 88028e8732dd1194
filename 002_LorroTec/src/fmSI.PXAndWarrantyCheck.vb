' Drives the part-exchange panel of the sales invoice form and checks a sale's warranty.
' SetLookUpColours tints the make and fetched-data boxes by the lookup checkbox. SetPX either
' opens the trade-in controls for editing or clears and locks them. CheckWarrantyExists finds the
' invoice row in the shared m1 dataset by stock number and matches its warranty type against the
' Warranty table. When no type is set, it writes defaults back through m1's table adapter.
Imports System.Data.SqlClient
Imports LorroTec.MTAv3DataSet
Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the ticked branch enables gboxPX; unticking changes colours but leaves the group's
    ''' enabled state as it was.
    ''' </summary>
    Private Sub SetLookUpColours()
        If cbMakeLookedUp.Checked Then
            tbPXMake.BackColor = Color.LemonChiffon
            RichTextBoxPXFetched.BackColor = Color.LemonChiffon
            gboxPX.Enabled = True
        Else
            tbPXMake.BackColor = SystemColors.ButtonFace
            RichTextBoxPXFetched.BackColor = SystemColors.ButtonFace
        End If
    End Sub
    Public Sub SetPX(ByVal PXExists As Boolean)
        If PXExists = True Then
            gboxPX.Enabled = True
            tbPXMileage.Enabled = True
            tbPXReg.Enabled = True
            tbPXVIN.Enabled = True
            ' Opening the panel always resets the qualifying choice to No, with both options
            ' editable.
            radbtnPXNoQualifying.Checked = True
            radbtnPXNoQualifying.Enabled = True
            radbtnPXYesQalifying.Checked = False
            radbtnPXYesQalifying.Enabled = True
            tbPXEngine.Enabled = True
            ' While editing, the date picker takes the place of the plain tbPXDOR box; the closed
            ' branch swaps them back.
            dttmpkrPXDOR.Show()
            dttmpkrPXDOR.Enabled = True
            tbPXDOR.Hide()
            tbPXPlate.Enabled = False
            btnViewPX.Enabled = False
            ComboBoxPXColour.Show()
            ComboBoxPXColour.Enabled = True
            RichTextBoxPXPrivateComments.Enabled = True

            btnGetDataCheck.Enabled = True

            btnPXFinanceOutstanding.Enabled = True
            ' MOT expiry is shown only when chboxMOT is ticked; otherwise the picker is reset to
            ' today before hiding, so no old date stays behind.
            If chboxMOT.CheckState = CheckState.Checked Then
                lblMOTExpiryDate.Show()
                lblMOTExpiryDate.Enabled = True
                DateTimePickerMOT.Show()
                DateTimePickerMOT.Enabled = True
            Else
                lblMOTExpiryDate.Hide()
                DateTimePickerMOT.Value = Today.Date
                DateTimePickerMOT.Hide()
            End If

            chboxMOT.Enabled = True
        Else
            radbtnPXYesQalifying.Checked = False
            radbtnPXYesQalifying.Enabled = False
            radbtnPXNoQualifying.Checked = True
            radbtnPXNoQualifying.Enabled = False
            ' Text is cleared as well as disabled, so no trade-in details stay on an invoice
            ' without a part-exchange.
            tbPXReg.Text = String.Empty
            tbPXReg.Enabled = False
            tbPXMileage.Text = String.Empty
            tbPXMileage.Enabled = False
            tbPXPlate.Text = String.Empty 'Clear the disabled box
            tbPXEngine.Text = String.Empty
            tbPXEngine.Enabled = False
            tbPXVIN.Text = String.Empty
            tbPXVIN.Enabled = False
            tbPXPlate.Enabled = True
            tbPXDOR.Show()
            tbPXDOR.Enabled = False
            dttmpkrPXDOR.Hide()
            ' tbPXColour copies the combo text before the combo is blanked further down, so these
            ' steps must keep this order.
            tbPXColour.Text = ComboBoxPXColour.Text
            tbPXColour.Enabled = False
            RichTextBoxPXFetched.Clear()
            RichTextBoxPXFetched.Enabled = False
            ComboBoxPXColour.Text = String.Empty
            ComboBoxPXColour.Enabled = False
            ComboBoxPXColour.Hide()
            RichTextBoxPXPrivateComments.Text = String.Empty
            RichTextBoxPXPrivateComments.Enabled = False
            btnGetDataCheck.Enabled = False
            btnGetDataCheck.Enabled = False
            gboxPX.Enabled = False
            btnPXFinanceOutstanding.Enabled = False
            btnViewPX.Enabled = True
            chboxMOT.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' Returns False when the stock number has no invoice row, when its warranty type matches no
    ''' live Warranty row, or when anything throws.
    ''' </summary>
    Private Function CheckWarrantyExists(ByVal ExStockNumber As Integer) As Boolean
        'If this function returns a True then continue, if a false then STOP everything
        Try
            Dim SIrow As SalesInvoiceRow = Nothing
            SIrow = m1.ds.SalesInvoice.FindByExStockNumber(ExStockNumber)
            If SIrow Is Nothing Then
                Return False
            End If
            If SIrow.IsWarranty_TypeNull = False Then
                'get warranties
                For Each WarrantyRow As WarrantyRow In m1.ds.Warranty
                    If WarrantyRow Is Nothing Then Continue For
                    ' Deleted rows are skipped because reading the fields of a deleted DataRow
                    ' throws.
                    If WarrantyRow.RowState = DataRowState.Deleted Then Continue For
                    If SIrow.Warranty_Type = WarrantyRow.WarrantyType Then
                        Return True
                    End If
                Next 'For WarrantyRow As WarrantyRow In m1.ds.Warranty
                'Did NOT find a matching warranty row
                Return False
            Else 'SIrow.IsWarranty_TypeNull returned True...no warranty assigned
                ' An unset warranty counts as valid: defaults are stored so later reads of these
                ' columns see values instead of null.
                SIrow.Warranty_Type = "No warranty implied or given" 'Set default value
                SIrow.Warranty_Company = String.Empty 'Set default value
                SIrow.Warranty_DealerPrice = 0 'Set default value
                ' Pending binding-source edits are committed before Update sends the row to the
                ' database.
                m1.SISource.EndEdit()
                m1.SITableAdapter.Update(SIrow)
                Return True
            End If
        Catch ex As Exception
            ' A failed save or lookup is reported the same way as a missing warranty.
            Return False
        End Try
    End Function
End Class
