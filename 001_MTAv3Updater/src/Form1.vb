Imports System.Net

''' <summary>
''' Runs as a one-shot updater for LorroTec. When the form loads, it stops the running LorroTec
''' process and downloads LorroTec.exe, ZipForge.dll and, on first install only, InStockMargins.mdb
''' from an FTP server into the application's own folder. It then starts LorroTec.exe and exits. All
''' of this runs synchronously on the UI thread inside Form1_Load, and ProgressBar1 is stepped
''' between the downloads. Every download goes through My.Computer.Network.DownloadFile with the
''' shared MTAUSERNAME/MTAPASSWORD credentials and overwrite on. The many Download_*_rpt methods
''' fetch report files into a reports subfolder, but the load sequence never calls them.
''' </summary>
Public Class Form1

    ' Startup the application
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Before we do anything and go downloading everything under the sun, we have to force the use of TLS right at the start.
        ' More information available here - https://docs.microsoft.com/en-us/dotnet/framework/network-programming/tls
        ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls
        ' This must come before the downloads: Windows will not let a running executable's file be
        ' replaced, so LorroTec has to be stopped before DownloadLorroTec can overwrite it. If no
        ' LorroTec process is found, this call ends the whole program before the form is shown, so
        ' an update only happens while the application is running.
        KillMTAv3Process()
        ' Make form visible
        Show()
        ' The synchronous downloads below keep the UI thread busy until the handler returns.
        ' Forcing a repaint here lets the label appear instead of staying blank.
        Label1.Refresh()
        ' The bar goes to 5, then 8 after the executable, then 11 after the library, then straight
        ' to 100 once the database step returns. Each download method catches its own errors, so
        ' these steps advance whether or not the download worked.
        ProgressBar1.Value = 5
        DownloadLorroTec()
        ProgressBar1.Value += 3
        DownloadZipForge()
        ProgressBar1.Value += 3
        Download_InStockMargins_mdb()
        ProgressBar1.Value = 100
        ' Starts whichever LorroTec.exe is in the folder now. That is the new copy if
        ' DownloadLorroTec succeeded, otherwise the file that was already there.
        StartLorroTec()
        ' Close form and end program
        Close()

        End
    End Sub

    ''' <summary>
    ''' Kills every process whose name is exactly LorroTec, then waits in a counting loop before
    ''' returning. ProcessName has no .exe extension and the = comparison is case-sensitive. success
    ''' becomes True once at least one match has been killed.
    ''' </summary>
    Public Sub KillMTAv3Process()
        Dim success As Boolean = False
        Try
            ' Loop through all processes and close LorroTec
            Dim p As Process
            For Each p In Process.GetProcesses()
                If p.ProcessName = "LorroTec" Then
                    ' Kill can throw, for example when access is denied or the process has already
                    ' exited. The outer Catch then shows the message and the method returns
                    ' without reaching the success check, so Form1_Load carries on with the
                    ' downloads.
                    p.Kill()
                    success = True
                End If
            Next
            ' This loop is a busy-wait that gives the killed process time to release its files. i
            ' is an Integer, so under VB's default overflow checking it stops at 2,147,483,647,
            ' well short of the 10,000,000,000 bound. The next increment throws OverflowException,
            ' which the empty Catch absorbs, and that ends the delay.
            Dim i As Integer = 0
            Try
                Do While i < 10000000000
                    i = i + 1
                Loop
            Catch ex As Exception

            End Try
            ' When nothing was killed, End stops the program at once, so Form1_Load never reaches
            ' Show, the downloads or StartLorroTec.
            If success = False Then
                End
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + " 28")
        End Try
    End Sub


    ''' <summary>
    ''' Every DownloadFile call in this class passes this user name together with MTAPASSWORD.
    ''' </summary>
    Const MTAUSERNAME As String = "<ftp-user>"
    Const MTAPASSWORD As String = "<ftp-password>"

    ''' <summary>
    ''' Each Download_*_rpt method follows this same pattern. It fetches one .rpt file from the
    ''' server's Reports folder into the reports folder under the application directory. None has a
    ''' Try block, so a connection, login or file error propagates to whoever calls it.
    ''' </summary>
    Public Sub Download_PDI_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/PDI.rpt")

        ' The trailing arguments mean: no progress dialog (False), a 5000 ms connection timeout,
        ' and overwrite an existing local file (True).
        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\PDI.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_BankRec_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/BankRec.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\BankRec.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Cards_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Cards.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Cards.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_CashBook_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/CashBook.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\CashBook.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_CashBookInOut_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/CashBookInOut.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\CashBookInOut.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_CashBookInvoices_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/CashBookInvoices.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\CashBookInvoices.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_CashBookMultipleInvoice_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/CashBookMultipleInvoice.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\CashBookMultipleInvoice.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Categories_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Categories.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Categories.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Cheques_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Cheques.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Cheques.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Contacts_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Contacts.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Contacts.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Debtors_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Debtors.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Debtors.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_DirectDebits_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/DirectDebits.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\DirectDebits.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_ExStockMargins_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/ExStockMargins.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\ExStockMargins.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_FinanceCompanies_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/FinanceCompanies.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\FinanceCompanies.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_InStockMargins_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/InStockMargins.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\InStockMargins.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Lookups_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Lookups.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Lookups.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Margin_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Margin.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Margin.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Payments_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Payments.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Payments.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_ProfitAndLoss_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/ProfitAndLoss.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\ProfitAndLoss.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_PurchaseStaff_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/PurchaseStaff.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\PurchaseStaff.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_RetailList_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/RetailList.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\RetailList.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_SalesStaff_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/SalesStaff.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\SalesStaff.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_SORAgreement_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/SORAgreement.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\SORAgreement.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_StockBook_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/StockBook.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\StockBook.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_StockList_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/StockList.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\StockList.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_VAT_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/VAT.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\VAT.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_VehicleSales_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/VehicleSales.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\VehicleSales.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub
    Public Sub Download_Warranties_rpt()
        Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/Warranties.rpt")

        My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\reports\Warranties.rpt",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
    End Sub

    ''' <summary>
    ''' Replaces the main executable. The 10000 ms timeout is twice the one used for reports and the
    ''' database.
    ''' </summary>
    Public Sub DownloadLorroTec()
        Try
            Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/LorroTec.exe")

            ' The call has overwrite set to True. It replaces the existing file only because
            ' KillMTAv3Process has already stopped LorroTec.
            My.Computer.Network.DownloadFile(
            address,
            My.Application.Info.DirectoryPath & "\LorroTec.exe",
            MTAUSERNAME,
            MTAPASSWORD,
            False, 10000, True)

        Catch ex As Exception
            MessageBox.Show(ex.Message + " 253")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as DownloadLorroTec. On failure, the copy of ZipForge.dll already in
    ''' the folder stays in place.
    ''' </summary>
    Public Sub DownloadZipForge()
        Try
            Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/ZipForge.dll")

            My.Computer.Network.DownloadFile(
            address,
            My.Application.Info.DirectoryPath & "\ZipForge.dll",
            MTAUSERNAME,
            MTAPASSWORD,
            False, 10000, True)

        Catch ex As Exception
            ' The exception text is shown with a trailing " 262" appended, and the update goes on
            ' to the database step.
            MessageBox.Show(ex.Message + " 262")
        End Try

    End Sub

    ''' <summary>
    ''' Installs InStockMargins.mdb next to the executable, but only if it is not already there.
    ''' </summary>
    Public Sub Download_InStockMargins_mdb()
        ' This existence check makes the download happen on first install only. An existing
        ' database is never replaced, even though the overwrite argument below is True, so its
        ' local contents survive later updates.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\InStockMargins.mdb") Then Exit Sub
        Try
            Dim address As New Uri("ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/InStockMargins.mdb")

            My.Computer.Network.DownloadFile(
                address,
                My.Application.Info.DirectoryPath & "\InStockMargins.mdb",
                MTAUSERNAME,
                MTAPASSWORD,
                False, 5000, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Launches LorroTec.exe from the folder the updater runs in. This is the last step before the
    ''' form closes and the program ends.
    ''' </summary>
    Public Sub StartLorroTec()
        Try
            ' Path.Combine inserts the separator between the folder and the file name. If the file
            ' is missing or cannot start, Process.Start throws, and the Catch reports this in a
            ' box titled for the failed upgrade instead of crashing the updater.
            Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "LorroTec.exe"))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Unable to upgrade MTA")
        End Try
    End Sub
End Class
