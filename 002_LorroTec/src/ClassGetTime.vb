' Compares the PC's clock with a server-supplied time and treats a server date ahead of the local
' one as a clock reset. It then logs a detailed report of the dealer's settings and machine,
' removes the in-use marker file from the data folder and shows a blocking closing dialog.
' CheckTime relies on shared state set elsewhere: mysettings for the dealer record and MdbFolder
' for the data path. It also writes the LocalTime and ServerTime variables. It does nothing when
' no network is available.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.IO
Imports System
Imports System.Net
Imports System.Data.OleDb
Imports LorroTec.uk.co.motortradersassistant.www
Public Class ClassGetTime

#Region " Check Time "
    Public Shared Sub CheckTime()

        If My.Computer.Network.IsAvailable = False Then Exit Sub 'Need internet for this function, so if no internet, must exit.

        ' Local time is read before the web call, so the comparison uses the clock as it was when
        ' the check began.
        LocalTime = My.Computer.Clock.LocalTime
        Dim DealerName As String
        Dim DealerID As String
        Dim DealerVersion As String

        ' Only a WebException is caught. In that case ServerTime keeps whatever value it held
        ' before this call, and the comparison below runs with that value.
        Try
            SplashScreen1.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim ST As New CreateMTAActivation
            ServerTime = ST.GetServerTime
            SplashScreen1.Cursor = System.Windows.Forms.Cursors.AppStarting
        Catch ex As System.Net.WebException
        End Try

        ' Math.Abs(0) is 0, so this fires only when DateDiff counts ServerTime at least one day
        ' ahead of LocalTime. For example, a local clock set to the 1st while the server says the
        ' 3rd at the same hour gives 2 and triggers the reset path. A local clock running ahead
        ' gives a negative count and is ignored.
        If DateDiff(DateInterval.Day, LocalTime, ServerTime) > (Math.Abs(0)) Then

            'Add entry to MTAlog table to log that this occurred.
            If mysettings IsNot Nothing Then
                DealerID = mysettings.Dealer_ID.ToString + Constants.vbCrLf
                DealerName = mysettings.CompanyName
            Else
                DealerID = "No set." : DealerName = "Unknown"
            End If
            DealerVersion = My.Application.Info.Version.ToString
            If DealerVersion = String.Empty Then DealerVersion = "No version available." Else DealerVersion = "Version " + DealerVersion

            DealerID = mysettings.Dealer_ID.ToString
            DealerName = mysettings.CompanyName

            Dim sAddress1 As String
            Dim sAddress2 As String
            Dim sAddress3 As String
            Dim sAddress4 As String
            Dim sAddress5 As String
            If mysettings.IsAddress1Null Then sAddress1 = String.Empty Else sAddress1 = mysettings.Address1
            If mysettings.IsAddress2Null Then sAddress2 = String.Empty Else sAddress2 = mysettings.Address2
            If mysettings.IsAddress3Null Then sAddress3 = String.Empty Else sAddress3 = mysettings.Address3
            If mysettings.IsAddress4Null Then sAddress4 = String.Empty Else sAddress4 = mysettings.Address4
            If mysettings.IsAddress5Null Then sAddress5 = String.Empty Else sAddress5 = mysettings.Address5

            Dim sPostCode As String
            Dim sEmail As String
            Dim sTelephone As String
            Dim sMobile As String
            Dim sVersion As String
            Dim InstallDate As Date
            Dim dtLastLogOnDate As Date
            Dim lAllowedLookups As Integer

            If mysettings.IsPostCodeNull Then sPostCode = String.Empty Else sPostCode = mysettings.PostCode
            If mysettings.IsTelephoneNull Then sTelephone = String.Empty Else sTelephone = mysettings.Telephone
            If mysettings.IsMobileNull Then sMobile = String.Empty Else sMobile = mysettings.Mobile
            If mysettings.IsEmailNull Then sEmail = String.Empty Else sEmail = mysettings.Email
            sVersion = My.Application.Info.Version.ToString
            If mysettings.IsLastLogOnDateNull Then dtLastLogOnDate = #1/1/2000# Else dtLastLogOnDate = mysettings.LastLogOnDate
            If mysettings.IsInstallDateNull Then InstallDate = #1/1/2000# Else InstallDate = mysettings.InstallDate
            If mysettings.IsAllowedLookupsNull Then lAllowedLookups = 1 Else lAllowedLookups = mysettings.AllowedLookups

            ' Declared with upper bound 6, this array has seven slots, but only indexes 0 to 5 are
            ' filled: five address lines, then the postcode. Empty lines stay as empty strings, so
            ' the report below always prints six lines in the same order.
            Dim sHofAddress(6) As String
            Dim lAddressPosition As Integer = 0
            With sHofAddress
                If sAddress1 <> String.Empty Then sHofAddress(lAddressPosition) = sAddress1 Else sHofAddress(lAddressPosition) = String.Empty
                lAddressPosition += 1
                If sAddress2 <> String.Empty Then sHofAddress(lAddressPosition) = sAddress2 Else sHofAddress(lAddressPosition) = String.Empty
                lAddressPosition += 1
                If sAddress3 <> String.Empty Then sHofAddress(lAddressPosition) = sAddress3 Else sHofAddress(lAddressPosition) = String.Empty
                lAddressPosition += 1
                If sAddress4 <> String.Empty Then sHofAddress(lAddressPosition) = sAddress4 Else sHofAddress(lAddressPosition) = String.Empty
                lAddressPosition += 1
                If sAddress5 <> String.Empty Then sHofAddress(lAddressPosition) = sAddress5 Else sHofAddress(lAddressPosition) = String.Empty
                lAddressPosition += 1
                If sPostCode <> String.Empty Then sHofAddress(lAddressPosition) = sPostCode Else sHofAddress(lAddressPosition) = String.Empty
            End With

            Dim iLookupCount As Integer
            ' A failure to read the lookup count is not allowed to stop the report; the count is
            ' logged as 0 instead.
            Try

                iLookupCount = GetLookupCount()
            Catch ex As Exception
                iLookupCount = 0
            End Try

            Dim ResetClockLogOnLine As String = "Clock reset attempt."

            ' Each address slot is written on its own line, so blank ones appear as empty lines
            ' between the Dealer and Tel lines.
            Dim ResetClock As String = "Clock reset on DealerID : " & mysettings.Dealer_ID & Constants.vbCr + "DealerID: " & mysettings.Dealer_ID & Constants.vbCrLf + "Dealer: " + DealerName + Constants.vbCrLf + sHofAddress(0) + Constants.vbCrLf + sHofAddress(1) + Constants.vbCrLf + sHofAddress(2) + Constants.vbCrLf + sHofAddress(3) + Constants.vbCrLf + sHofAddress(4) + Constants.vbCrLf + sHofAddress(5) + Constants.vbCrLf + "Tel: " + sTelephone + Constants.vbCrLf + "Mobile: " + sMobile + Constants.vbCrLf + "Email: " + sEmail + Constants.vbCrLf + "URL: " + mysettings.URL + Constants.vbCrLf + Constants.vbCrLf + "Lookup count is " + iLookupCount.ToString + Constants.vbCrLf + Constants.vbCrLf + "Version = " + sVersion + Constants.vbCrLf + Constants.vbCrLf + "Data path = " + MdbFolder + Constants.vbCrLf + "Directory path = " + My.Application.Info.DirectoryPath + Constants.vbCrLf + "Computer name = " + My.Computer.Name + Constants.vbCrLf + "Operating system = " + My.Computer.Info.OSFullName + Constants.vbCrLf + "Total physical memory = " + My.Computer.Info.TotalPhysicalMemory.ToString + Constants.vbCrLf + "User local clock = " + My.Computer.Clock.LocalTime + Constants.vbCrLf + "Server time = " + ServerTime

            ' The lookup count is passed as text in the second argument. The entry is filed under
            ' LogCode.CodeError, with the AE-189 prefix at the start of the message.
            AddLogOnLine("AE-189" + ResetClockLogOnLine + Constants.vbCrLf + ResetClock, iLookupCount.ToString, LorroTec.LogCode.CodeError)

            'Now display timer reset warning to user.
            'Need to direct user to contact support and force him to click OK here too.
            Try
                My.Computer.FileSystem.DeleteFile(MdbFolder + "\MTA Currently In Use.txt")
            Catch ex As Exception

            End Try

            Dim CTR As New fmClosingOnClockReset
            CTR.Cursor = Cursors.Default

            CTR.Refresh()
            ' ShowDialog blocks until the user closes the form, so CheckTime does not return
            ' before then.
            CTR.ShowDialog()
        End If

    End Sub

#End Region

End Class
