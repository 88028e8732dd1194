''' <summary>
''' A dialog that lets the user choose which columns an in-stock report shows. Each checkbox is
''' bound to a setting on m1.SettingsSource, so ticking a box updates the shared settings straight
''' away. Load positions the form and then sets up the bindings. Print checks that at least one
''' value column is ticked, returns OK, and writes the settings through m1.SettingsTableAdapter.
''' Closing the form stores its screen position in My.Settings.
''' </summary>
Public Class fmGetInStockReportParams

    ''' <summary>
    ''' Because the popup is cancelled, tooltip text never appears as a balloon and is only shown in
    ''' the status strip.
    ''' </summary>
    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl) 'dialog status strip shows tooltip details
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' For a form shown modally, Close hands Cancel back to the caller, because no other result is
    ''' set here.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each binding is cleared before it is added, so calling this again leaves one binding per
    ''' checkbox; adding a second binding to the same property would throw. OnPropertyChanged writes
    ''' each tick to the source at once rather than on validation.
    ''' </summary>
    Private Sub SetBindings()
        'Set settings bindings to match main app.

        chkbxPurchaseDates.DataBindings.Clear()
        chkbxPurchaseDates.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowPurchaseDates", True, DataSourceUpdateMode.OnPropertyChanged)

        chkbxRegistrationNumber.DataBindings.Clear()
        chkbxRegistrationNumber.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowRegistrationNumbers", True, DataSourceUpdateMode.OnPropertyChanged)

        chkbxRetailValues.DataBindings.Clear()
        chkbxRetailValues.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowRetailValues", True, DataSourceUpdateMode.OnPropertyChanged)

        chkbxSIVValues.DataBindings.Clear()
        chkbxSIVValues.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowSIVValues", True, DataSourceUpdateMode.OnPropertyChanged)

        'Change from original order to add Sor Stock 8/3/2019
        CheckBoxSor.DataBindings.Clear()
        CheckBoxSor.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowSor", True, DataSourceUpdateMode.OnPropertyChanged)

        chkbxStockNumber.DataBindings.Clear()
        chkbxStockNumber.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowStockNumbers", True, DataSourceUpdateMode.OnPropertyChanged)

        chkbxTradeValues.DataBindings.Clear()
        chkbxTradeValues.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowTradeValues", True, DataSourceUpdateMode.OnPropertyChanged)

        chkbxExVAT.DataBindings.Clear()
        chkbxExVAT.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowExVAT", True, DataSourceUpdateMode.OnPropertyChanged)

        chkbxDaysInStock.DataBindings.Clear()
        chkbxDaysInStock.DataBindings.Add("checked", m1.SettingsSource, "InStockListShowShowDaysInStock", True, DataSourceUpdateMode.OnPropertyChanged)

    End Sub
    ''' <summary>
    ''' Only the four value columns pass the check. For example, ticking only Stock Number and
    ''' Purchase Dates shows the message and keeps the dialog open.
    ''' </summary>
    Private Sub btnPrintReport_Click(sender As Object, e As EventArgs) Handles btnPrintReport.Click
        If (chkbxSIVValues.Checked Or chkbxTradeValues.Checked Or chkbxRetailValues.Checked Or chkbxDaysInStock.Checked) = False Then
            MessageBox.Show("At least one value column needs to be selected to continue.", "Insufficient details to produce report.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' No result is set on this path, so the dialog stays open after the warning.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        ' On a modal form, setting OK closes the dialog once this handler returns, even if the
        ' save below exits early or fails.
        DialogResult = Windows.Forms.DialogResult.OK


        Try
            ' EndEdit commits the pending bound edit to the current row so that Update sees the
            ' changed values.
            m1.SettingsSource.EndEdit()

            ' When there is no settings table, nothing is saved, but the dialog still returns OK.
            If m1.mysettings Is Nothing Then
                Exit Sub
            End If

            m1.SettingsTableAdapter.Update(m1.mysettings)
        Catch ex As Exception
            ' Any save failure is passed to the restart routine along with the application version
            ' and the full exception text.
            ErrorDetectedRestartMTA(ex.Message + " fmGetInStockReportParams-48 + Version:" + My.Application.Info.Version.ToString + vbCrLf + ex.ToString, forceRestart.restart)
        End Try

    End Sub

    ''' <summary>
    ''' The position is saved on every close, including Cancel.
    ''' </summary>
    Private Sub fmGetInStockReportParams_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'save new screen location in settings
        My.Settings.fmGetInStockReportParamsLocation = Location
        My.Settings.Save()
    End Sub
    Private Sub fmGetInStockReportParams_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'centre form in maxiumum screen
        Dim centrepoint As New Point(300, 300)
        ' And binds tighter than Or here, so a form at (300,300) or at (0,0) is treated as not yet
        ' positioned. For a 1920x1040 working area and a 400x300 form, X=960-200=760 and
        ' Y=520-150=370.
        If Location.X = 300 And Location.Y = 300 Or Location.X = 0 And Location.Y = 0 Then
            ' This line gets the Working Area which excludes Taskbars, Menu Bars, Docked Windows 
            Dim workingRectangle As Rectangle =
                Screen.GetWorkingArea(centrepoint)

            ' Set the X and Y coordinates so the form is centered on the desktop.
            Dim X As Integer = CInt(workingRectangle.Width / 2) - CInt(Size.Width / 2)
            Dim Y As Integer = CInt(workingRectangle.Height / 2) - CInt(Size.Height / 2)
            centrepoint.X = X
            centrepoint.Y = Y
            Location = centrepoint
            ' The centred point is only stored in memory until FormClosing calls Save.
            My.Settings.fmGetInStockReportParamsLocation = centrepoint
        Else
            Location = My.Settings.fmGetInStockReportParamsLocation
        End If

        SetBindings()
    End Sub

    ''' <summary>
    ''' The hover handlers restyle the print button in green and the cancel button in red.
    ''' </summary>
    Private Sub btnPrintReport_MouseEnter(sender As Object, e As EventArgs) Handles btnPrintReport.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnPrintReport_MouseLeave(sender As Object, e As EventArgs) Handles btnPrintReport.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

End Class
