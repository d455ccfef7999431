Option Strict Off
Option Explicit On

Namespace Obrino

    '''<summary>
    '''  The SOAP client of the vendor's ServiceQuaveTia web service. Its address is the setting
    '''  dotNetFuze_Obrino_ServiceQuaveTia.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceQuaveTiaSoap", [Namespace]:="http://tempuri.org/")> _
    Partial Public Class ServiceQuaveTia
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            Me.Url = Global.TELVILIO.My.MySettings.Default.dotNetFuze_Obrino_ServiceQuaveTia
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReportUse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub ReportUse()
            Me.Invoke("ReportUse", New Object(-1) {})
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReportBuild", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub ReportBuild(ByVal assemblyName As String)
            Me.Invoke("ReportBuild", New Object() {assemblyName})
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLatestVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetLatestVersion() As String
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object(-1) {})
            Return CType(results(0), String)
        End Function
    End Class
End Namespace
