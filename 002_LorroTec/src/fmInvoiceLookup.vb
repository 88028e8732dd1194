''' <summary>
''' Builds a vehicle description for an invoice and exposes it to the caller through the public
''' Description field. On load, a positive StockNumber fills the fields from the matching purchase
''' invoice row and composes Description. The lookup button checks the network, makes sure a monthly
''' CSV log file exists and, unless mysettings.DD is set, refuses once the lookup count reaches 50.
''' It then calls FetchInvoiceLookUp and rebuilds the description. Leaving any input field rebuilds
''' tbDescription through FillDescription, but that path does not update Description.
''' </summary>
Public Class fmInvoiceLookup
    ''' <summary>
    ''' Only the load and lookup paths assign this field, so edits made in the fields afterwards
    ''' show in tbDescription but not here.
    ''' </summary>
    Public Description As String
    ''' <summary>
    ''' The caller sets this before the form loads; a value of zero or less starts the form blank
    ''' with an empty Description.
    ''' </summary>
    Public StockNumber As Integer
    ''' <summary>
    ''' The lookup button uses the default hover style, Cancel uses the red style and Done uses the
    ''' green style.
    ''' </summary>
    Private Sub btnGetDataCheck_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnGetDataCheck_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    Private Sub btnDone_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnDone_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.MouseLeave
        LeaveGreenButton(sender)
    End Sub


    Private Sub btnGetDataCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        ' Every exit path below resets the cursor, including each early Exit Sub and both branches
        ' of the final Try.
        Me.Cursor = Cursors.WaitCursor
        If My.Computer.Network.IsAvailable = False Then
            MessageBox.Show("Connection to the CYRODOR server is currently not available.  " & _
                        "Unable to serve vehicle registration lookups.", "Network unavailable.", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'Open logfile to record number of lookups per month.
        Dim m_ExePath As String
        ' The name includes the company, dealer id, month name and year, so each month gets its
        ' own file.
        m_ExePath = MdbFolder & "\" & mysettings.CompanyName & " - " & mysettings.Dealer_ID.ToString & " " & GetMonthName() & " " & Today.Year.ToString & ".csv"
        Try
            If Not My.Computer.FileSystem.FileExists(m_ExePath) Then
                ' Appending an empty string creates the file without changing an existing one. If
                ' this fails, the error is logged and the lookup carries on.
                My.Computer.FileSystem.WriteAllText(m_ExePath, "", True)
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " invlu46 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try

        'Read the lookupcount. If the number exceeds 49 refuse to do any more lookups.
        Dim lookupcount As Integer
        Try
            ' When DD is True the limit is skipped entirely. Otherwise a count of 49 still allows
            ' a lookup, and 50 or more opens the limit dialog and stops.
            If mysettings.DD = False Then
                lookupcount = GetLookupCount()
                If lookupcount >= 50 Then
                    fmLimitExceeded.ShowDialog()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            ' The empty Catch means any error while reading the count is ignored, and the lookup
            ' still runs.
            Me.Text = "Lookups log."
        Catch ex As System.Exception
        End Try
        'Actually get the data
        Try
            ' The text boxes themselves are passed, but the colour is passed only as its current
            ' text.
            FetchInvoiceLookUp(tbRegistration, tbMake, tbModel, cboxColour.Text, tbFuel, tbcc, tbEngineNo, tbVIN)

            ' This fixed format joins every field with spaces, even empty ones, and attaches "cc"
            ' directly to the number. FillDescription instead skips blank fields.
            tbDescription.Text = "re: " & cboxColour.Text & " " & tbMake.Text & " " & tbModel.Text & " " & tbFuel.Text & " " & tbcc.Text & "cc,  Registration " & tbRegistration.Text
            tbDescription.Text = tbDescription.Text & vbCrLf & "Engine Number: " & tbEngineNo.Text & ",  Chassis Number: " & tbVIN.Text
            If tbMileage.Text <> String.Empty Then
                ' With zero decimals and grouping on, "12345" is shown with a thousands separator,
                ' such as "12,345" under a comma-grouping culture.
                tbDescription.Text = tbDescription.Text & vbCrLf & "Mileage: " & FormatNumber(tbMileage.Text, 0, False, False, True)
            End If
            Description = tbDescription.Text
            Me.Cursor = Cursors.Default
        Catch ex As System.Exception
            AddLogOnLine(ex.Message & " invlu78 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tbMileage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbMileage.KeyPress
        ' IsDigitOnlyChar's result replaces the typed key, so the mileage box is kept to what that
        ' helper allows.
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Rebuilds tbDescription from the current field values and leaves out empty ones. For example,
    ''' colour "Red", make "Ford" and nothing else gives "re: Red Ford".
    ''' </summary>
    Private Sub FillDescription()
        Me.Cursor = Cursors.WaitCursor
        'Fill the tbDescription field, adding text from each other field where necessary
        tbDescription.Clear()
        Dim descr As String = ""
        Dim cc As String
        Dim fuel As String
        Dim colour As String
        Dim make As String
        ' Each of these If/Else blocks just copies the field text, so an empty field stays an
        ' empty string.
        If tbMake.Text <> "" Then
            make = tbMake.Text
        Else
            make = ""
        End If
        Dim model As String
        If tbModel.Text <> "" Then
            model = tbModel.Text
        Else
            model = ""
        End If
        fuel = ""
        If tbFuel.Text <> "" Then
            fuel = tbFuel.Text
        Else
            fuel = ""
        End If
        cc = ""
        If tbcc.Text <> "" Then
            cc = tbcc.Text
        Else
            cc = ""
        End If

        colour = ""
        If cboxColour.Text <> "" Then
            colour = cboxColour.Text
        Else
            colour = ""
        End If

        Dim Registration As String = ""
        If tbRegistration.Text <> "" Then
            Registration = tbRegistration.Text
        Else
            Registration = ""
        End If

        Dim VIN As String = ""
        If tbVIN.Text <> "" Then
            VIN = tbVIN.Text
        Else
            VIN = ""
        End If
        Dim EngNo As String
        EngNo = ""
        If tbEngineNo.Text <> "" Then
            EngNo = tbEngineNo.Text
        Else
            EngNo = ""
        End If

        Dim mileage As String
        mileage = ""
        If tbMileage.Text <> "" Then
            mileage = tbMileage.Text
        Else
            mileage = ""
        End If

        descr = "re: "
        If colour <> "" Then
            descr = descr & colour
        End If
        If make <> "" Then
            descr = descr & " " & make
        End If
        If model <> "" Then
            descr = descr & " " & model
        End If
        If fuel <> "" Then
            descr = descr & " " & fuel
        End If
        If cc <> "" Then
            ' Here the unit is written with a space, as " cc", unlike the fixed format used after
            ' a lookup or load.
            descr = descr & " " & cc & " cc"
        End If
        ' A line break is added only when an engine or chassis number follows on the next line.
        If VIN = "" And EngNo = "" Then
            If Registration <> "" Then
                descr = descr & ", Registration " & Registration
            End If

        Else
            If Registration <> "" Then
                descr = descr & ", Registration " & Registration & vbCrLf
            Else
                descr = descr & vbCrLf
            End If
        End If

        If EngNo <> "" Then
            ' The engine number comes first, and the comma before the chassis number appears only
            ' when both are present.
            descr = descr & "Engine number " & EngNo
        End If
        If VIN <> "" And EngNo <> "" Then
            descr = descr & ", Chassis number " & VIN
        ElseIf VIN <> "" And EngNo = "" Then
            descr = descr & "Chassis number " & VIN
        End If
        If mileage <> "" Then
            ' Formats tbMileage.Text directly, in the same way as the lookup path.
            descr = descr & vbCrLf & "Mileage: " & FormatNumber(tbMileage.Text, 0, False, False, True)
        End If
        tbDescription.Text = descr
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub fmInvoiceLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If StockNumber > 0 Then
            Dim pi As MTAv3DataSet.PurchaseInvoiceRow

            ' Reads the row for this stock number from the shared dataset ds.
            pi = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
            With pi
                cboxColour.Text = .Colour
                tbcc.Text = .CC
                tbEngineNo.Text = .EngineNumber
                tbFuel.Text = .FUEL
                tbMake.Text = .Make
                tbModel.Text = .Model
                ' Mileage can be null in the row, so it is copied only when present, and the box
                ' is otherwise left as it is.
                If Not .IsMileageNull Then tbMileage.Text = FormatNumber(.Mileage, 0, False, False, True)
                tbRegistration.Text = .Reg
                tbVIN.Text = .ChassisNumber
            End With
            ' Uses the same fixed format as the lookup path, so empty row values still leave their
            ' separating spaces.
            Description = "re: " & pi.Colour & " " & pi.Make & " " & pi.Model & " " & pi.FUEL & " " & pi.CC & "cc,  Registration " & pi.Reg
            Description = Description & vbCrLf & "Engine Number: " & pi.EngineNumber & ",  Chassis Number: " & pi.ChassisNumber
            If pi.IsMileageNull Then
            Else
                Description = Description & vbCrLf & "Mileage: " & FormatNumber(pi.Mileage, 0, False, False, True)
            End If
            tbDescription.Text = Description
        Else
            Description = ""
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the Leave event of all nine input fields, so moving out of any of them
    ''' rebuilds the description.
    ''' </summary>
    Private Sub tbMake_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRegistration.Leave, tbMake.Leave, tbModel.Leave, tbFuel.Leave, tbEngineNo.Leave, tbcc.Leave, tbVIN.Leave, tbMileage.Leave, cboxColour.Leave
        FillDescription()
    End Sub
End Class
