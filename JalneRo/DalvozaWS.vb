Namespace DalvozaWS

    ''' <summary>
    ''' Web-reference proxy of the remoting.asmx service (SOAP 1.1, document/literal, namespace
    ''' http://tempuri.org/). Both web methods take a script name and its argument string and
    ''' return the script's reply.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Web.Services.WebServiceBindingAttribute(Name:="RemotingSoap", [Namespace]:="http://tempuri.org/")> _
    Partial Public Class Remoting
        Inherits Global.System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            ' Default address; DalvozaScripter sets the configured Url.
            Me.Url = "http://127.0.0.1:8080/remws/remoting.asmx"
        End Sub

        ''' <summary>
        ''' The SOAP action and namespaces in this attribute must match the service's description.
        ''' Wrapped style sends ScriptName and Arguments as child elements of one request element
        ''' named after the method.
        ''' </summary>
        <Global.System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=Global.System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=Global.System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetData(ByVal ScriptName As String, ByVal Arguments As String) As String
            ' Invoke blocks until the reply arrives, and the argument array must follow the
            ' parameter order. A SOAP fault is thrown as a SoapException, not returned.
            Dim results() As Object = Me.Invoke("GetData", New Object() {ScriptName, Arguments})
            ' Invoke returns the return value first, so element 0 is the script's reply.
            Return CType(results(0), String)
        End Function

        <Global.System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteScript", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=Global.System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=Global.System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ExecuteScript(ByVal ScriptName As String, ByVal Arguments As String) As String
            ' Same request shape as GetData. Only the method name and SOAP action differ.
            Dim results() As Object = Me.Invoke("ExecuteScript", New Object() {ScriptName, Arguments})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The callback runs once the reply arrives. EndExecuteScript must then be called with the
        ''' returned IAsyncResult to get the reply or the exception.
        ''' </summary>
        Public Function BeginExecuteScript(ByVal ScriptName As String, ByVal Arguments As String, ByVal callback As Global.System.AsyncCallback, ByVal asyncState As Object) As Global.System.IAsyncResult
            Return Me.BeginInvoke("ExecuteScript", New Object() {ScriptName, Arguments}, callback, asyncState)
        End Function

        Public Function EndExecuteScript(ByVal asyncResult As Global.System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any fault raised by the
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
