''' <summary>
''' Form that tells a dealer the monthly lookup allowance has been used up and records the event. On
''' load it fills four labels with the allowance, the month and year, and the overage pricing. It
''' then reads the dealer's contact fields from mysettings and replaces null ones with blanks or
''' fixed defaults. Next it refreshes the authorisations table and gets the current lookup count.
''' Finally it builds a diagnostic text in the shared BodyString and passes it to AddLogOnLine. The
''' save button's hover handlers only pass the button to the shared green-button styling routines.
''' </summary>
Public Class fmLimitExceeded

    ''' <summary>
    ''' Passes the hovered button to the shared routine that applies the green hover style.
    ''' </summary>
    Private Sub btnSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    ''' <summary>
    ''' Passes the button to the shared routine that restores its normal style when the pointer
    ''' leaves.
    ''' </summary>
    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub fmLimitExceeded_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim CurrentCount As Integer

        ' The allowance of 50 is written as a literal in each of the four messages, so changing it
        ' means editing every occurrence.
        Label1.Text = "A total of " & 50 & " standard lookups are included in your subscription per month. "
        Label2.Text = "This limit has now been reached for " & GetMonthName() & " " & Today.Year.ToString & "."
        Label3.Text = "You may continue to use MTA without using further lookups until next month when the monthly allowance of " & 50 & " will be renewed."
        ' The example figures are fixed: 72 lookups minus the 50 allowance gives 22, and 22 x 0.25
        ' gives 5.5. They will not follow a changed allowance or price.
        Label5.Text = "Lookups in excess of " & 50 & " per month will be charged for at " & CurrencySymbol & "0.25 per lookup after the " & 50 & " limit has been reached.  For example a total of 72 lookups per month will cost " & (22).ToString & " x " & CurrencySymbol & "0.25 = " & FormatCurrency(CurrencySymbol & (5.5), 2, TriState.True, TriState.False, TriState.True) & "."

        Dim DealerName As String = mysettings.CompanyName
        Dim DealerEmail As String
        Dim Address1 As String
        Dim Address2 As String
        Dim Address3 As String
        Dim Address4 As String
        Dim Address5 As String
        Dim PostCode As String
        Dim Telephone As String
        Dim Mobile As String
        Dim Version As String
        Dim LastLogOnDate As Date
        Dim InstallDate As Date
        Dim AllowedLookups As Integer

        ' Each nullable settings column is checked with its Is...Null method before it is read,
        ' because reading a null column on a typed DataSet row throws; null text fields become
        ' empty strings.
        If mysettings.IsAddress1Null Then
            Address1 = String.Empty
        Else
            Address1 = mysettings.Address1
        End If

        If mysettings.IsAddress2Null Then
            Address2 = String.Empty
        Else
            Address2 = mysettings.Address2
        End If

        If mysettings.IsAddress3Null Then
            Address3 = String.Empty
        Else
            Address3 = mysettings.Address3
        End If

        If mysettings.IsAddress4Null Then
            Address4 = String.Empty
        Else
            Address4 = mysettings.Address4
        End If

        If mysettings.IsAddress5Null Then
            Address5 = String.Empty
        Else
            Address5 = mysettings.Address5
        End If

        If mysettings.IsPostCodeNull Then
            PostCode = String.Empty
        Else
            PostCode = mysettings.PostCode
        End If

        If mysettings.IsTelephoneNull Then
            Telephone = String.Empty
        Else
            Telephone = mysettings.Telephone
        End If

        If mysettings.IsMobileNull Then
            Mobile = String.Empty
        Else
            Mobile = mysettings.Mobile
        End If

        If mysettings.IsEmailNull Then
            DealerEmail = String.Empty
        Else
            DealerEmail = mysettings.Email
        End If

        Version = My.Application.Info.Version.ToString

        ' Null dates fall back to 1 January 2000 so that both date variables always hold a value.
        If mysettings.IsLastLogOnDateNull Then
            LastLogOnDate = #1/1/2000#
        Else
            LastLogOnDate = mysettings.LastLogOnDate
        End If

        If mysettings.IsInstallDateNull Then
            InstallDate = #1/1/2000#
        Else
            InstallDate = mysettings.InstallDate
        End If

        ' When no allowance is stored, a default of 1 is used.
        If mysettings.IsAllowedLookupsNull Then
            AllowedLookups = 1
        Else
            AllowedLookups = mysettings.AllowedLookups
        End If

        ' The array has seven slots, indexes 0 to 6. The six address and postcode parts fill slots
        ' 0 to 5 in order, with a blank standing in for each missing part, so each part keeps its
        ' line position in the body.
        Dim AddsArray(6) As String
        Dim i As Integer = 0

        With AddsArray
            If Address1 <> String.Empty Then
                .SetValue(Address1, i)
            Else
                .SetValue(String.Empty, i)
            End If

            i = i + 1
            If Address2 <> String.Empty Then
                .SetValue(Address2, i)
            Else
                .SetValue(String.Empty, i)
            End If

            i = i + 1
            If Address3 <> String.Empty Then
                .SetValue(Address3, i)
            Else
                .SetValue(String.Empty, i)
            End If

            i = i + 1
            If Address4 <> String.Empty Then
                .SetValue(Address4, i)
            Else
                .SetValue(String.Empty, i)
            End If

            i = i + 1
            If Address5 <> String.Empty Then
                .SetValue(Address5, i)
            Else
                .SetValue(String.Empty, i)
            End If

            i = i + 1
            If PostCode <> String.Empty Then
                .SetValue(PostCode, i)
            Else
                .SetValue(String.Empty, i)
            End If
        End With

        ' fill this dealers authorisation
        AuthorisationsTableAdapter.Fill(m1.dsAuthorisations.Authorisations)

        ' get this dealer
        Dim AuthRow As dsAuthorisations.AuthorisationsRow = Nothing
        ' FindByDealerID looks up the row whose primary key matches the dealer ID and returns
        ' Nothing if the freshly filled table has no such row.
        AuthRow = m1.dsAuthorisations.Authorisations.FindByDealerID(mysettings.Dealer_ID)

        ' Any failure while counting lookups is reported as a count of 0 so that the form still
        ' loads and the log entry is still written.
        Try
            CurrentCount = GetLookupCount()
        Catch ex As Exception
            CurrentCount = 0
        End Try

        ' BodyString is not declared in this method, so other code can read the text built here.
        ' Blank address slots appear as empty lines, and the "installed at" stamp is the current
        ' time.
        BodyString = "DealerID: " & mysettings.Dealer_ID & " installed at " & Now.ToString _
                    & vbNewLine & "Dealer: " & DealerName _
                    & vbNewLine & AddsArray(0) _
                    & vbNewLine & AddsArray(1) _
                    & vbNewLine & AddsArray(2) _
                    & vbNewLine & AddsArray(3) _
                    & vbNewLine & AddsArray(4) _
                    & vbNewLine & AddsArray(5) _
                    & vbNewLine & "Tel: " & Telephone _
                    & vbNewLine & "Mobile: " & Mobile _
                    & vbNewLine & "Email: " & DealerEmail _
                    & vbNewLine & "URL: " & mysettings.URL _
                    & vbNewLine & vbNewLine & "Lookup count is " & CurrentCount.ToString _
                    & vbNewLine & vbNewLine & "Version = " & Version _
                    & vbNewLine & vbNewLine & "Data path = " & MdbFolder _
                    & vbNewLine & "Directory path = " & My.Application.Info.DirectoryPath _
                    & vbNewLine & "Computer name = " & My.Computer.Name _
                    & vbNewLine & "Operating system = " & My.Computer.Info.OSFullName _
                    & vbNewLine & "Total physical memory = " & My.Computer.Info.TotalPhysicalMemory.ToString _
                    & vbNewLine

        ' The entry is logged under LogCode.CodeError. It contains the company name, the current
        ' time, the full body text, and the lookup count as a separate second argument.
        AddLogOnLine("Lookups limit reached for " & mysettings.CompanyName & " at " & Now.ToString & "." & vbNewLine & vbNewLine & BodyString, CurrentCount.ToString, LogCode.CodeError)


    End Sub
End Class
