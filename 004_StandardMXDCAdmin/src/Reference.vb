' A SOAP client for an administration web service, with two operations: GetUsableNWInfos and
' GetUsableDCServer. Each operation has a blocking call and a Begin/End pair for asynchronous use,
' and all of them go through the base protocol's Invoke, BeginInvoke and EndInvoke. Environ and
' NWInfo are plain field-only classes that are serialized as XML in the service namespace. Both
' operations send data and get data back: the service's answer overwrites the caller's ByRef
' argument and reports success as a Boolean.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

'''<summary>
'''ACTDCADMIN
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Web.Services.WebServiceBindingAttribute(Name:="ACTDCADMINSoap", [Namespace]:="http://distcalc.example/DCADMIN")> _
Public Class ACTDCADMIN
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    Public Sub New()
        MyBase.New()
        ' This is only the default endpoint; callers can assign Url to another server before
        ' making any call.
        Me.Url = "http://localhost/DCAdmin/Admin.asmx"
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.example/DCADMIN/GetUsableNWInfos", RequestNamespace:="http://distcalc.example/DCADMIN", ResponseNamespace:="http://distcalc.example/DCADMIN", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetUsableNWInfos(ByVal Environ As Environ, ByRef NWInfos As NWInfo()) As Boolean
        ' Invoke returns the Boolean result at index 0, followed by the returned in-out parameters
        ' in order, so index 1 holds the NWInfo array sent back by the service.
        Dim results() As Object = Me.Invoke("GetUsableNWInfos", New Object() {Environ, NWInfos})
        NWInfos = CType(results(1), NWInfo())
        Return CType(results(0), Boolean)
    End Function

    ''' <summary>
    ''' The array is passed ByVal here, so the caller only sees the service's updated array through
    ''' EndGetUsableNWInfos.
    ''' </summary>
    Public Function BeginGetUsableNWInfos(ByVal Environ As Environ, ByVal NWInfos As NWInfo(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetUsableNWInfos", New Object() {Environ, NWInfos}, callback, asyncState)
    End Function

    Public Function EndGetUsableNWInfos(ByVal asyncResult As System.IAsyncResult, ByRef NWInfos As NWInfo()) As Boolean
        ' asyncResult must be the value returned by the matching BeginGetUsableNWInfos call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        NWInfos = CType(results(1), NWInfo())
        Return CType(results(0), Boolean)
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.example/DCADMIN/GetUsableDCServer", RequestNamespace:="http://distcalc.example/DCADMIN", ResponseNamespace:="http://distcalc.example/DCADMIN", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetUsableDCServer(ByRef Environ As Environ, ByVal NWInfo As NWInfo) As Boolean
        Dim results() As Object = Me.Invoke("GetUsableDCServer", New Object() {Environ, NWInfo})
        ' The caller's Environ is replaced by the object the service returns, so fields the
        ' service fills in become visible to the caller.
        Environ = CType(results(1), Environ)
        Return CType(results(0), Boolean)
    End Function

    Public Function BeginGetUsableDCServer(ByVal Environ As Environ, ByVal NWInfo As NWInfo, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetUsableDCServer", New Object() {Environ, NWInfo}, callback, asyncState)
    End Function

    ''' <summary>
    ''' This must be paired with the IAsyncResult from BeginGetUsableDCServer; the returned Environ
    ''' arrives only here.
    ''' </summary>
    Public Function EndGetUsableDCServer(ByVal asyncResult As System.IAsyncResult, ByRef Environ As Environ) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Environ = CType(results(1), Environ)
        Return CType(results(0), Boolean)
    End Function
End Class

<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.example/DCADMIN")> _
Public Class Environ

    Public UserID As String

    Public UUID As String

    Public HWUID As String

    Public WSURL As String

    Public Host As String

    Public Port As Integer
End Class

''' <summary>
''' A network description that travels in both directions; the two Guid fields are serialized as
''' their string form.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.example/DCADMIN")> _
Public Class NWInfo

    Public Folder As String

    Public Note As String

    Public IsDetailExist As Boolean

    Public IsTollExist As Boolean

    Public NWID As System.Guid

    Public NWID_WithoutSpeed As System.Guid
End Class
