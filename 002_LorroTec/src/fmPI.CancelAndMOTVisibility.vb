Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes without saving: the callers (fm1.AddVehicleToStock, EditInStockVehicle) discard the
    ''' record on Abort. Also called directly from the SIV box when Cancel has the focus.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CanClose = True
        DialogResult = Windows.Forms.DialogResult.Abort
        Close()
    End Sub

    ''' <summary>
    ''' Shows or hides the MOT expiry date picker and its label.
    ''' </summary>
    Public Sub ShowMOTControls(ByVal ShowControls As Boolean)
        DateTimePickerMOT.Visible = ShowControls
        lblMOTExpiryDatelbl.Visible = ShowControls
    End Sub

End Class
