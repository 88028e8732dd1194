''' <summary>
''' A dialog for choosing a from/to date range that returns OK only when ValidateToFromDates accepts
''' the two dates, and otherwise shows a message and stays open. Tooltip text is sent to the status
''' strip label instead of showing as a popup. Arrow-key counters shared between the two pickers
''' move focus to the other picker after three net presses toward it. The Save and Cancel buttons
''' change colour on hover through shared helpers.
''' </summary>
Public Class fmSelectDateRange
    Private RightKeyCount As Integer
    Private LeftKeyCount As Integer
    Public FromDate As Date

    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        ' Cancelling the popup means the hint appears only in the status label.
        e.Cancel = True
    End Sub 'ToolTip status bar.

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only the date parts are compared, so times of day never affect the check.
        If Not ValidateToFromDates(dtFrom.Value.Date, dtTo.Value.Date) Then
            MessageBox.Show("The From Date cannot be later than the to date.", "Invalid date range.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' No result is set on this path, so the form stays open for the range to be corrected.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dtTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTo.KeyDown
        ' Any key in this picker clears the other picker's counter, so each visit to a picker
        ' starts counting from zero.
        RightKeyCount = 0
        If e.KeyCode = Keys.Left Then
            LeftKeyCount += 1
            ' Left, Left, Right, Left gives counts 1, 2, 1, 2 with no jump; one more Left reaches
            ' 3 and moves focus.
            If LeftKeyCount >= 3 Then
                Me.dtFrom.Focus()
            End If
        End If
        If e.KeyCode = Keys.Right Then
            If LeftKeyCount > 0 Then
                LeftKeyCount -= 1
            End If
        End If
    End Sub

    Private Sub dtFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFrom.KeyDown
        LeftKeyCount = 0
        If e.KeyCode = Keys.Right Then
            RightKeyCount += 1
            If RightKeyCount >= 3 Then
                Me.dtTo.Focus()
            End If
        End If
        If e.KeyCode = Keys.Left Then
            If RightKeyCount > 0 Then
                RightKeyCount -= 1
            End If
        End If
    End Sub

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

End Class
