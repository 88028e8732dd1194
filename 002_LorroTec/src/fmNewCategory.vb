''' <summary>
''' Dialog that collects a category name and a VAT rate code, accepting OK only when both boxes are
''' non-empty. Finished runs ValidateCategory, and on failure clears CanClose so FormClosing refuses
''' any close whose DialogResult isn't Cancel. FormClosing saves the window position to My.Settings
''' on every attempt. Load restores that position, or centres the form in the working area when it
''' starts at (300,300) or (0,0). Tooltips appear in the status strip instead of as popups.
''' </summary>
Public Class fmNewCategory

    ''' <summary>
    ''' Set False when Finished fails validation, so FormClosing then blocks every close but
    ''' Cancel's.
    ''' </summary>
    Private CanClose As Boolean = True


    ''' <summary>
    ''' Both boxes are checked before the results are combined, so each empty box gets its own error
    ''' icon and a filled one has its icon cleared. Only emptiness is tested, not content.
    ''' </summary>
    Private Function ValidateCategory() As Boolean
        Dim CategoryOK As Boolean = False
        Dim VATRateOK As Boolean = False

        If txtbxCategory.Text = String.Empty Then
            ErrorProvider1.SetError(txtbxCategory, "A category is required to continue.")
        Else
            ErrorProvider1.SetError(txtbxCategory, String.Empty)
            CategoryOK = True
        End If

        If txtbxVATRate.Text = String.Empty Then
            ErrorProvider1.SetError(txtbxVATRate, "An VAT rate is required to continue.")
        Else
            ErrorProvider1.SetError(txtbxVATRate, String.Empty)
            VATRateOK = True
        End If

        Return CategoryOK And VATRateOK

    End Function


    ''' <summary>
    ''' Lets through only S, L, 0 and Backspace, folding lowercase s and l to uppercase. Every other
    ''' key is swallowed by setting Handled.
    ''' </summary>
    Private Sub txtbxVATRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbxVATRate.KeyPress
        If e.KeyChar = "S"c Or e.KeyChar = "s"c Then
            e.KeyChar = "S"c
            e.Handled = False
        ElseIf e.KeyChar = "L"c Or e.KeyChar = "l"c Then
            e.KeyChar = "L"c
            e.Handled = False
        ElseIf e.KeyChar = "0" Then
            e.Handled = False
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Removes the last character whenever a % appears anywhere in the text, so "20%" becomes "20"
    ''' for editing.
    ''' </summary>
    Private Sub txtbxVATRate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtbxVATRate.Enter
        If txtbxVATRate.Text <> String.Empty Then
            If InStr(txtbxVATRate.Text, "%", CompareMethod.Text) > 0 Then
                txtbxVATRate.Text = Microsoft.VisualBasic.Left(txtbxVATRate.Text, Len(txtbxVATRate.Text) - 1)
            End If
        End If
    End Sub

    Private Sub txtbxCategory_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtbxCategory.Leave
        CapitaliseAndTrimTextBox(txtbxCategory)
    End Sub

    ''' <summary>
    ''' Copies the hint into the status label and cancels the popup, so tooltips show only in the
    ''' status strip.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub


    Private Sub btnFinished_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinished.Click
        If ValidateCategory() = True Then
            ' Reset to True because an earlier failed attempt may have left it False, which would
            ' block this OK close.
            CanClose = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            CanClose = False
        End If
    End Sub

    Private Sub fmNewCategory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim putHere As New Point(300, 300)
        Dim rct As Rectangle

        Dim x As Integer
        Dim y As Integer

        ' And binds tighter than Or, so this reads (300,300) or (0,0).
        If Me.Location.X = 300 And Me.Location.Y = 300 Or Me.Location.X = 0 And Me.Location.Y = 0 Then
            rct = New Rectangle()
            rct = Screen.GetWorkingArea(putHere)
            ' Example: a 1920-wide working area and a 400-wide form give x = 960 - 200 = 760.
            x = CInt(rct.Width / 2) - CInt(Me.Size.Width / 2)
            y = CInt(rct.Height / 2) - CInt(Me.Size.Height / 2)
            putHere.X = x
            putHere.Y = y
            Me.Location = putHere
            My.Settings.fmNewCategoryLocation = putHere
        Else
            Me.Location = My.Settings.fmNewCategoryLocation
        End If
    End Sub


    Private Sub fmNewCategory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.fmNewCategoryLocation = Me.Location
        My.Settings.Save()
        ' After a failed Finished, only a Cancel result lets the form close.
        If CanClose = False AndAlso Me.DialogResult <> Windows.Forms.DialogResult.Cancel Then e.Cancel = True
    End Sub

    Private Sub btnFinished_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub
End Class
