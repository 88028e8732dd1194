Imports System.Windows.Forms
Public Class fmSelectDateRangeAndBalance
    Private RightKeyCount As Integer
    Private LeftKeyCount As Integer
    Public FromDate As Date
    Private Sub SetToDate()
        dtTo.Value = DateAdd(DateInterval.Month, 3, dtFrom.Value)
    End Sub
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) _
        Handles ToolTip1.Popup

        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        ' Tooltip text goes to the status strip instead, so cancelling here means no tooltip ever
        ' pops up.
        e.Cancel = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        'must make sure that from date is not after to date.
        If ValidateToFromDates(dtFrom.Value.Date, dtTo.Value.Date) = False Then
            MessageBox.Show("The from date cannot be later than the to date.", "Invalid date range.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' No result is set on this path, so the form stays open for the dates to be corrected.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub dtTo_KeyDown(sender As Object, e As KeyEventArgs) Handles dtTo.KeyDown
        RightKeyCount = 0
        If e.KeyCode = Keys.Left Then
            LeftKeyCount += 1
            If LeftKeyCount >= 3 Then
                dtFrom.Focus()
            End If
        End If

        If e.KeyCode = Keys.Right Then
            If LeftKeyCount > 0 Then
                LeftKeyCount -= 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Three Right presses in a row move focus to the To date. Each Left press takes one back, and
    ''' keys in the To date reset the count.
    ''' </summary>
    Private Sub dtFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFrom.KeyDown
        LeftKeyCount = 0
        If e.KeyCode = Keys.Right Then
            RightKeyCount += 1
            If RightKeyCount >= 3 Then
                dtTo.Focus()
            End If
        End If

        'If the full date is selected and use presses the right arrow then set the focus on the To date.
        If e.KeyCode = Keys.Left Then
            If RightKeyCount > 0 Then
                RightKeyCount -= 1
            End If
        End If
    End Sub

    Private Sub fmSelectDateRangeAndBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This range ends on today. DateAdd clamps the start to month end: on 31 May it becomes
        ' 28 Feb to 31 May.
        dtFrom.Value = DateAdd(DateInterval.Month, -3, Today())
        dtTo.Value = Today()
        ToolStripStatusLabel1.Text = "A 3 month period selected by default."
        lblBalance.Text = "Opening Balance : " & CurrencySymbol
        dtFrom.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
       Handles TextBox1.KeyPress
        Dim cc As Char = e.KeyChar

        e.KeyChar = IsPositiveOrNegativeAmountOnlyChar(cc)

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
