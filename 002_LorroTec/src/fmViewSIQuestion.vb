Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports LorroTec.cDatabaseFunctions
Imports Newtonsoft.Json
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web.Services.Protocols
Imports LorroTec.MTAv3DataSet

''' <summary>
''' Yes returns DialogResult.Yes and No returns DialogResult.No. There is no CancelButton, so Escape
''' does not answer.
''' </summary>
Public Class fmViewSIQuestion

    ''' <summary>
    ''' Passes the hovered Save button as sender to EnterGreenButton; the MouseLeave handler below
    ''' calls LeaveGreenButton for the same button.
    ''' </summary>
    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    ''' <summary>
    ''' Called when the pointer leaves Save, pairing each EnterGreenButton call with
    ''' LeaveGreenButton.
    ''' </summary>
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    ''' <summary>
    ''' Cancel uses the red helper pair rather than the green one used by Save.
    ''' </summary>
    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    ''' <summary>
    ''' Pairs each EnterRedButton call with LeaveRedButton when the pointer leaves.
    ''' </summary>
    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub
End Class
