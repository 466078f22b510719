Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SBWS
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these methods, and DesignerCategory("code")
    ''' keeps the designer from opening the file.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SBWSSoap", [Namespace]:="http://tempuri.org/SBServer/SBWS")>  _
    Public Class SBWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The endpoint is fixed here. Set Url on the instance before calling to reach another
        ''' server.
        ''' </summary>
        Public Sub New()
            ' Wraps four remote SOAP operations, each sending one Long key and receiving one
            ' string, as methods of a client proxy. Each operation has three forms: a blocking
            ' call, a Begin call that returns an IAsyncResult at once, and an End call that turns
            ' that result into the string. All of them delegate to the base class's Invoke,
            ' BeginInvoke and EndInvoke, which serialize the key, post it to Url and read the
            ' reply. The instance's base-class settings, Url first among them, are shared by every
            ' call.
            MyBase.New
            Me.Url = "http://www.nutrition-service.example/SBWS.asmx"
        End Sub
        
        ''' <summary>
        ''' The first argument is the SOAP action sent in the request header. Wrapped style places
        ''' Key inside an element named after the operation, and Literal use serializes it as plain
        ''' XML under the request namespace. The server must expect exactly this shape or the call
        ''' fails.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SBServer/SBWS/NewArticlesB", RequestNamespace:="http://tempuri.org/SBServer/SBWS", ResponseNamespace:="http://tempuri.org/SBServer/SBWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewArticlesB(ByVal Key As Long) As String
            ' The name string must match this method's name, because its attribute supplies the
            ' SOAP action. results(0) holds the single return value. Errors returned by the server
            ' surface as SoapException, transport failures as WebException.
            Dim results() As Object = Me.Invoke("NewArticlesB", New Object() {Key})
            ' A reply whose value is nil leaves results(0) as Nothing, and CType then returns
            ' Nothing, so callers should allow for a missing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing "NewArticlesB" makes BeginInvoke read the SOAP attribute from the synchronous
        ''' method of that name. The callback, if not Nothing, runs when the reply arrives, and
        ''' asyncState comes back through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginNewArticlesB(ByVal Key As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NewArticlesB", New Object() {Key}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult returned by the matching Begin call. Errors from the call are
        ''' raised here, not in Begin.
        ''' </summary>
        Public Function EndNewArticlesB(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke blocks until the reply arrives if it is not there yet, so calling it
            ' straight after Begin behaves like the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Apart from the operation name and SOAP action, this mirrors NewArticlesB. Keeping the
        ''' name string, the action and the method name in step matters when copying one of these
        ''' blocks.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SBServer/SBWS/NewArticles", RequestNamespace:="http://tempuri.org/SBServer/SBWS", ResponseNamespace:="http://tempuri.org/SBServer/SBWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewArticles(ByVal Key As Long) As String
            Dim results() As Object = Me.Invoke("NewArticles", New Object() {Key})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginNewArticles(ByVal Key As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NewArticles", New Object() {Key}, callback, asyncState)
        End Function
        
        Public Function EndNewArticles(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' HelpTopicsB follows the same request and reply pattern with its own action. The key
        ''' passes through unchanged, so any meaning it carries lies with the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SBServer/SBWS/HelpTopicsB", RequestNamespace:="http://tempuri.org/SBServer/SBWS", ResponseNamespace:="http://tempuri.org/SBServer/SBWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelpTopicsB(ByVal Key As Long) As String
            Dim results() As Object = Me.Invoke("HelpTopicsB", New Object() {Key})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginHelpTopicsB(ByVal Key As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HelpTopicsB", New Object() {Key}, callback, asyncState)
        End Function
        
        Public Function EndHelpTopicsB(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SBServer/SBWS/HelpTopics", RequestNamespace:="http://tempuri.org/SBServer/SBWS", ResponseNamespace:="http://tempuri.org/SBServer/SBWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelpTopics(ByVal Key As Long) As String
            Dim results() As Object = Me.Invoke("HelpTopics", New Object() {Key})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async pair for HelpTopics works exactly like the other Begin and End pairs.
        ''' </summary>
        Public Function BeginHelpTopics(ByVal Key As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HelpTopics", New Object() {Key}, callback, asyncState)
        End Function
        
        Public Function EndHelpTopics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same value the blocking HelpTopics would have returned for the same
            ' reply.
            Return CType(results(0),String)
        End Function
    End Class
    

End Namespace
