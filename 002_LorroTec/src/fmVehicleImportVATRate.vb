' Lets the user record how VAT applies to an imported vehicle: whether VAT is being claimed back
' and, if so, whether the vehicle takes margin or qualifying VAT. The checkbox and radio button
' handlers keep these choices consistent with one another, and shared helpers restyle the buttons
' on hover. The public fields hold a stock number, a purchase invoice row and a VAT registration
' string.
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports LorroTec.cDatabaseFunctions
Imports Newtonsoft.Json
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web.Services.Protocols

Public Class fmVehicleImportVATRate
    Public StockNumber As Integer
    Public ThisPI As MTAv3DataSet.PurchaseInvoiceRow
    Public VATReg As String

    ''' <summary>
    ''' While this is False, the FormClosing handler cancels any attempt to close the form.
    ''' </summary>
    Private CanClose As Boolean = True

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the government guidance on importing a vehicle through the shell, so it shows in
        ' the system's default viewer.
        System.Diagnostics.Process.Start("https://www.gov.uk/government/uploads/system/uploads/attachment_data/file/561488/INF106-How-to-import-a-vehicle-into-the-United-Kingdom-_UK_.pdf")
    End Sub

    ''' <summary>
    ''' Keeps the two rate options opposite: unchecking margin checks qualifying, so one of them is
    ''' always selected.
    ''' </summary>
    Private Sub RadioButtonVATMargin_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonVATMargin.CheckedChanged
        If RadioButtonVATMargin.Checked = True Then
            RadioButtonVATQalifying.Checked = False
        Else
            RadioButtonVATQalifying.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Checking "claiming back" enables the rate choice and forces "not claiming" off and locked.
    ''' Unchecking it disables the rate choice and forces "not claiming" on while leaving it
    ''' editable.
    ''' </summary>
    Private Sub CheckBoxZeroVAT_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxClaimingBack.CheckedChanged
        If CheckBoxClaimingBack.CheckState = CheckState.Checked Then
            RadioButtonVATMargin.Enabled = True
            RadioButtonVATQalifying.Enabled = True
            CheckBoxNOTClaimingVAT.CheckState = CheckState.Unchecked
            CheckBoxNOTClaimingVAT.Enabled = False
        Else
            RadioButtonVATMargin.Enabled = False
            RadioButtonVATQalifying.Enabled = False
            CheckBoxNOTClaimingVAT.CheckState = CheckState.Checked
            CheckBoxNOTClaimingVAT.Enabled = True
        End If
    End Sub

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs)
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs)
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnFinished_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub fmVehicleImportVATRate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If CanClose = False Then e.Cancel = True Else e.Cancel = False
    End Sub

    ''' <summary>
    ''' Save uses the green hover styling and Cancel uses the red.
    ''' </summary>
    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

    End Sub
End Class
