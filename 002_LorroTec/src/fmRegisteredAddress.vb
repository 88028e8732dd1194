' Edits the registered office address held in the shared settings row: the five fields are loaded
' when the form opens and written back through the table adapter when Finished passes validation.
' Every close goes through FormClosing, which reads the public CanClose flag. Each button and
' validator therefore sets that flag before a close is attempted, and the order of those
' assignments decides whether the form stays open. Validation problems appear through the error
' provider, and tooltip text goes to the status strip instead of popping up.
Option Explicit On
Public Class fmRegisteredAddress
    ''' <summary>
    ''' FormClosing reads this flag, so every path that closes the form must set it first; False
    ''' keeps the form open for the next close only, after which the flag returns to True.
    ''' </summary>
    Public CanClose As Boolean = True

    ''' <summary>
    ''' Pending binding-source edits are rolled back first. The flag is then forced True so that a
    ''' False left behind by an earlier failed validation cannot block this close.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SettingsSource.CancelEdit()
        CanClose = True
        Me.Close()
    End Sub

    Private Sub btnFinished_Click(sender As Object, e As EventArgs) Handles btnFinished.Click
        Me.Cursor = Cursors.WaitCursor
        ' A failed check leaves before the result is set, so the form stays open.
        If ValidateDealerROSettings() = False Then
            Me.Cursor = Me.DefaultCursor
            Exit Sub
        End If
        ' Validation already left the flag True on success; setting it again here means only the
        ' Catch path below can keep the form open.
        CanClose = True
        Try
            ' Exit Sub inside Try leaves CanClose True, so with no settings row the form closes
            ' without saving.
            If mysettings Is Nothing Then Exit Sub
            mysettings.RegAddress1 = txtbxAddressLine1.Text
            mysettings.RegAddress2 = txtbxAddressLine2.Text
            mysettings.RegCounty = txtbxCounty.Text
            mysettings.RegPostalTown = txtbxPostalTown.Text
            mysettings.RegPostCode = txtbxPostCode.Text
            ' EndEdit commits the binding-source edits before Update writes the changed settings
            ' row to its data source.
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
            ' The log text carries a location tag and the running application version; the full
            ' exception text goes in the second argument.
            AddLogOnLine(ex.Message & " fmRegisteredAddress-32 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            CanClose = False
            MessageBox.Show("The registered address could not be saved." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs after a logged save failure too; the form then stays open.
            Me.Cursor = Cursors.Default
            DialogResult = DialogResult.OK
        End Try
    End Sub

    ''' <summary>
    ''' The flag is set False before Close, so FormClosing refuses this close and resets the flag.
    ''' The form stays open with empty fields and the cursor in the first address line.
    ''' </summary>
    Private Sub btnClearAll_Click(sender As Object, e As EventArgs) Handles btnClearAll.Click
        CanClose = False
        txtbxAddressLine1.Clear()
        txtbxAddressLine2.Clear()
        txtbxPostalTown.Clear()
        txtbxCounty.Clear()
        txtbxPostCode.Clear()
        ActiveControl = txtbxAddressLine1
        Close()
    End Sub

    ''' <summary>
    ''' Returns True only when at least one of the four address lines has text and the post code
    ''' passes ValidatePostCode. CanClose is left equal to the result.
    ''' </summary>
    Private Function ValidateDealerROSettings() As Boolean
        ErrorProvider1.Clear()
        Dim ROAddressLocated As Boolean = False
        Dim ROPostCodeLocated As Boolean = False
        If txtbxAddressLine1.Text = String.Empty And txtbxAddressLine2.Text = String.Empty And txtbxCounty.Text = String.Empty And txtbxPostalTown.Text = String.Empty Then
            Me.ErrorProvider1.SetError(Me.txtbxAddressLine1, "A registered address needs to be entered if this window is not cancelled.")
        Else
            Me.ErrorProvider1.SetError(Me.txtbxAddressLine1, String.Empty)
            ROAddressLocated = True
        End If
        If txtbxPostCode.Text = String.Empty Then
            Me.ErrorProvider1.SetError(Me.txtbxPostCode, "A registered office post code is required to continue.")
        Else
            Me.ErrorProvider1.SetError(Me.txtbxPostCode, String.Empty)
            ROPostCodeLocated = True
        End If
        ' On failure ValidatePostCode has already cleared the box and focused it, so the early
        ' return leaves the post code empty and its error showing.
        If ValidatePostCode(txtbxPostCode) = False Then
            Me.ErrorProvider1.SetError(Me.txtbxPostCode, "A valid registered office post code is required to continue.")
            ROPostCodeLocated = False
            ActiveControl = txtbxPostCode
            CanClose = False
            Return (False)
        Else
            Me.ErrorProvider1.SetError(Me.txtbxPostCode, String.Empty)
            ROPostCodeLocated = True
        End If
        If txtbxAddressLine1.Text = String.Empty And txtbxAddressLine2.Text = String.Empty And txtbxCounty.Text = String.Empty And txtbxPostalTown.Text = String.Empty And txtbxPostCode.Text = String.Empty Then
            ROAddressLocated = False
        End If
        ' This overwrites the True that ValidatePostCode stored. For example, with all four
        ' address lines blank and a valid post code, the result is False and the error stays on
        ' the first address line.
        CanClose = ROAddressLocated And ROPostCodeLocated
        Return (CanClose)
    End Function

    ''' <summary>
    ''' The text is trimmed before the check, so surrounding spaces alone never cause a rejection. A
    ''' rejected code empties the box and moves focus there.
    ''' </summary>
    Private Function ValidatePostCode(ThisTextBox As TextBox) As Boolean
        Dim IsValid As Boolean = m1.ValidatePostCode(Trim(ThisTextBox.Text))
        If IsValid = False Then
            ThisTextBox.Clear()
            ActiveControl = ThisTextBox
            CanClose = False
            Return False
        Else
            CanClose = True
            Return True
        End If
    End Function

    Private Sub txtbxPostCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtbxPostCode.KeyPress
        ' Each typed character is replaced by whatever IsAlphaNumericOnly returns for it.
        e.KeyChar = IsAlphaNumericOnly(e.KeyChar)
    End Sub

    ''' <summary>
    ''' This handler runs for every close source, including the title-bar button and the close that
    ''' follows setting DialogResult.
    ''' </summary>
    Private Sub fmRegisteredAddress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If CanClose Then
            e.Cancel = False
        Else
            e.Cancel = True
            CanClose = True
        End If
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        'Change the status bar text to be the tool tip that is about to be shown.
        Me.ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        'Cancel ToolTip from being shown in the tooltip control.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' With no settings row, the fields keep their designer values and the header text is not
    ''' changed.
    ''' </summary>
    Private Sub fmRegisteredAddress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mysettings Is Nothing Then Exit Sub
        txtbxAddressLine1.Text = mysettings.RegAddress1
        txtbxAddressLine2.Text = mysettings.RegAddress2
        txtbxPostalTown.Text = mysettings.RegPostalTown
        txtbxCounty.Text = mysettings.RegCounty
        txtbxPostCode.Text = mysettings.RegPostCode
        lblHeader.Text = "Registered Office Details"
        ' Centres the header horizontally; for example, a 400-wide form and a 150-wide label give
        ' Left = 200 - 75 = 125.
        lblHeader.Left = CInt(Me.Width / 2 - lblHeader.Width / 2)
    End Sub

    ''' <summary>
    ''' The hover and enabled handlers only pass the button to shared styling helpers; Finished and
    ''' Cancel use the green and red variants.
    ''' </summary>
    Private Sub btnClearAll_MouseEnter(sender As Object, e As EventArgs) Handles btnClearAll.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnClearAll_MouseLeave(sender As Object, e As EventArgs) Handles btnClearAll.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnClearAll_EnabledChanged(sender As Object, e As EventArgs) Handles btnClearAll.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub
End Class
