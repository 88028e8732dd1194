Imports System.Data.SqlClient
Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec against the SQL Server stand-in (MTADB): the dealer's passwords on the server, the online log. The
' server's database outlives the tests, so the dealer's rows there are removed first.
Public Class SqlServerTests
    Implements IDisposable

    Private ReadOnly dir As String = NewDealer("sqlserver")
    Private ReadOnly id As Integer = mysettings.Dealer_ID

    Public Sub New()
        Query($"DELETE FROM UserPasswords WHERE DealerId = {id}")
        Query($"DELETE FROM VATSubmissions WHERE DealerID = {id}")
        mysettings.InstallDate = Today
        mysettings.HMRCPassword = EncryptString("Startup123")
        SettingsTableAdapter.Update(mysettings)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndDealer(dir)
    End Sub

    Private Shared Function Query(sql As String) As Object
        Using connection As New SqlConnection(LorroTec.My.MySettings.Default.MTADBConnectionString), command As New SqlCommand(sql, connection)
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function

    ' fmPassword is filled with the new password and saved; message boxes are answered OK.
    Private Shared Function NewPassword(password As String) As Func(Of Form, String)
        Return Function(window)
                   Dim f = TryCast(window, fmPassword)
                   If f Is Nothing Then Return AnswerWindow(window)
                   f.txtbxPassword.Text = password
                   f.txtbxConfirm.Text = password
                   f.btnSave.PerformClick()
                   Return "fmPassword"
               End Function
    End Function

    ' The first start-up password adds the dealer's row; changing the start-up password and setting the
    ' cash-book password change it there and in Settings, and each change is mailed to the dealer.
    <Fact>
    Public Sub PasswordsKeptOnTheServer()
        Call New fmHMRCPassword().AddToAdminPage(id)
        Assert.Equal("Startup123", Query($"SELECT Password FROM UserPasswords WHERE DealerId = {id}"))

        Dim mail = Path.Combine(ServerRoot, "mail")
        Dim before = If(Directory.Exists(mail), Directory.GetFiles(mail).Length, 0)
        Answering(Sub() LorroTec.My.MyProject.Forms.fm1.ChangeStartUpPassword(), NewPassword("NewStart456"))
        Assert.Equal("NewStart456", Query($"SELECT Password FROM UserPasswords WHERE DealerId = {id}"))
        Assert.Equal("NewStart456", DecryptString(mysettings.HMRCPassword))

        Answering(Sub() LorroTec.My.MyProject.Forms.fm1.ChangeCBPassword(), NewPassword("CashBook789"))
        Assert.Equal("CashBook789", Query($"SELECT CashBookPassword FROM UserPasswords WHERE DealerId = {id}"))
        Reload()
        Assert.Equal("CashBook789", DecryptString(mysettings.CBPassword))

        Dim sent = Directory.GetFiles(mail).OrderBy(Function(f) f).Skip(before).Select(Function(f) File.ReadAllText(f)).ToList()
        Assert.Equal(2, sent.Count)
        Assert.Contains("'NewStart456'", sent(0))
        Assert.Contains("'CashBook789'", sent(1))
    End Sub

    ' A VAT submission is registered on the server: inserted, then updated on a repeat (the duplicate key).
    <Fact>
    Public Sub VATSubmissionInsertedThenUpdated()
        Dim f = LorroTec.My.MyProject.Forms.fm1
        For Each vrn In {"GB111", "GB222"}
            mysettings.Dealer_VATNumber = vrn
            Answering(Sub() f.RegisterVATSubmissionOnServer(id, "Test Motors", "dealer@test.example", Today, Now, vrn))
        Next
        Assert.Equal(1, Query($"SELECT COUNT(*) FROM VATSubmissions WHERE DealerID = {id}"))
        Assert.Equal("GB222", Query($"SELECT VRN FROM VATSubmissions WHERE DealerID = {id}"))
    End Sub

    ' The online log: AddLogOnLine's row arrives in MTAlog.
    <Fact>
    Public Sub AddLogOnLineRowArrives()
        Dim message = "log test " & Guid.NewGuid().ToString("N")
        AddLogOnLine(message, "detail", LogCode.Other, id)
        Assert.Equal(1, Query($"SELECT COUNT(*) FROM MTAlog WHERE Message = '{message}' AND UserID = {id}"))
    End Sub
End Class
