Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols

'The client of the activation web service (web reference LorroTec.uk.co.motortradersassistant.www),
'SOAP 1.1 document/literal in the namespace http://tempuri.org/. Its address is the setting
'LorroTec_uk_co_motortradersassistant_www_CreateActivation.
Namespace uk.co.motortradersassistant.www

    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Web.Services.WebServiceBindingAttribute(Name:="CreateMTAActivationSoap", [Namespace]:="http://tempuri.org/")>
    Partial Public Class CreateMTAActivation
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            Me.Url = Global.LorroTec.My.MySettings.Default.LorroTec_uk_co_motortradersassistant_www_CreateActivation
        End Sub

        ''' <summary>
        ''' The server's current date and time (ClassGetTime.CheckTime compares it with the PC's clock).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetServerTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetServerTime() As Date
            Dim results() As Object = Me.Invoke("GetServerTime", New Object(-1) {})
            Return CType(results(0), Date)
        End Function

        ''' <summary>
        ''' A new activation code for this dealer and computer (m1.GetNewActivation keeps it in the Settings row).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreateActivation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function CreateActivation(ByVal DealerID As Integer, ByVal ComputerName As String) As String
            Dim results() As Object = Me.Invoke("CreateActivation", New Object() {DealerID, ComputerName})
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
