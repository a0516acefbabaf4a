' A SOAP client proxy for a remote web service, together with the XML-serializable record classes
' that travel as its parameters and results. ACTDCWS offers each remote operation three ways: a
' blocking method, and a Begin/End pair in which the IAsyncResult from Begin must be passed to End
' on the same proxy instance. Every call packs its arguments into an object array in signature
' order and lets the base class serialize and post it. It then unpacks the reply array, where slot
' 0 is the return value and later slots hold the ByRef parameters in declaration order. The record
' classes are public-field containers whose XML namespace must match the service's.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' The binding name and namespace must agree with the service description. DebuggerStepThrough
''' makes the debugger step over these wrappers, and DesignerCategory "code" keeps the class from
''' opening on a component design surface.
''' </summary>
<System.Web.Services.WebServiceBindingAttribute(Name:="ACTDCWSSoap", [Namespace]:="http://distcalc.zalsano.co.jp/DCWS"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ACTDCWS
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    Public Sub New()
        MyBase.New()
        ' This is only a default endpoint on the local machine. Calls are routed by Url, not by
        ' the WSUrl, Host or Port fields of Environ, so a caller targeting another server must set
        ' Url after construction and before the first call.
        Me.Url = "http://localhost/dcws/dcservice.asmx"
    End Sub

    ''' <summary>
    ''' Document/literal wrapped style: the request body is one element named after the operation in
    ''' the service namespace, with one child element per parameter. The first string is sent as the
    ''' SOAPAction header, and it must match the server or the call faults.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.zalsano.co.jp/DCWS/InvokeService", RequestNamespace:="http://distcalc.zalsano.co.jp/DCWS", ResponseNamespace:="http://distcalc.zalsano.co.jp/DCWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function InvokeService(ByRef DistCalc As DCCommand) As Boolean
        ' The whole DCCommand is serialized into the request. The reply array has two slots: the
        ' Boolean return, then the returned DCCommand, because only ByRef parameters come back
        ' after the return value.
        Dim results() As Object = Me.Invoke("InvokeService", New Object() {DistCalc})
        ' The caller's variable is replaced by a freshly deserialized object, so other references
        ' to the instance that was passed in still see the old values.
        DistCalc = CType(results(1), DCCommand)
        Return CType(results(0), Boolean)
    End Function

    ''' <summary>
    ''' Begin methods take every parameter ByVal, including those the blocking method returns ByRef,
    ''' because here they are only sent; the returned values arrive later through the matching End
    ''' method.
    ''' </summary>
    Public Function BeginInvokeService(ByVal DistCalc As DCCommand, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("InvokeService", New Object() {DistCalc}, callback, asyncState)
    End Function

    ''' <summary>
    ''' EndInvoke waits for the reply if it has not arrived yet and throws any SOAP fault here
    ''' rather than in Begin; the slot layout it returns is the same as in the blocking call.
    ''' </summary>
    Public Function EndInvokeService(ByVal asyncResult As System.IAsyncResult, ByRef DistCalc As DCCommand) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        DistCalc = CType(results(1), DCCommand)
        Return CType(results(0), Boolean)
    End Function

    ''' <summary>
    ''' Same result shape as InvokeService, but the DCCommand members are spread out as separate
    ''' parameters. The out-prefixed ByRef parameters are still serialized into the request with
    ''' whatever values the caller holds.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.zalsano.co.jp/DCWS/InvokeServiceSeparate", RequestNamespace:="http://distcalc.zalsano.co.jp/DCWS", ResponseNamespace:="http://distcalc.zalsano.co.jp/DCWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function InvokeServiceSeparate(ByVal inCommand As String, ByVal inEnviron As Environ, ByVal inParam As Param, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByVal inLocs() As Loc, ByRef outResultMessage As String, ByRef outParam As Param, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByRef outLocs() As Loc, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByRef outPnts() As Pnt, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByRef outRns() As Rn, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByRef outTrds() As Trd, ByRef outNWInfo As NWInfo) As Boolean
        ' Eleven arguments go out in signature order, and the reply has eight slots: the Boolean
        ' result, then the seven ByRef parameters as declared. Reordering this array without the
        ' signature misaligns every cast below.
        Dim results() As Object = Me.Invoke("InvokeServiceSeparate", New Object() {inCommand, inEnviron, inParam, inLocs, outResultMessage, outParam, outLocs, outPnts, outRns, outTrds, outNWInfo})
        ' Input-only parameters take no reply slot. For example, inCommand, inEnviron, inParam and
        ' inLocs are skipped, so outResultMessage is at 1, outParam at 2 and outNWInfo at 7.
        outResultMessage = CType(results(1), String)
        outParam = CType(results(2), Param)
        ' An array cast keeps Nothing as Nothing, so if the reply slot is empty the caller's array
        ' becomes Nothing and must be checked before its Length is read.
        outLocs = CType(results(3), Loc())
        outPnts = CType(results(4), Pnt())
        outRns = CType(results(5), Rn())
        outTrds = CType(results(6), Trd())
        outNWInfo = CType(results(7), NWInfo)
        Return CType(results(0), Boolean)
    End Function

    ''' <summary>
    ''' Thirteen arguments: the eleven request values plus callback and asyncState, which are handed
    ''' back through the IAsyncResult and are not sent to the server.
    ''' </summary>
    Public Function BeginInvokeServiceSeparate(ByVal inCommand As String, ByVal inEnviron As Environ, ByVal inParam As Param, ByVal inLocs() As Loc, ByVal outResultMessage As String, ByVal outParam As Param, ByVal outLocs() As Loc, ByVal outPnts() As Pnt, ByVal outRns() As Rn, ByVal outTrds() As Trd, ByVal outNWInfo As NWInfo, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("InvokeServiceSeparate", New Object() {inCommand, inEnviron, inParam, inLocs, outResultMessage, outParam, outLocs, outPnts, outRns, outTrds, outNWInfo}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Only the seven ByRef outputs are needed here; the input-only values were consumed by
    ''' BeginInvokeServiceSeparate.
    ''' </summary>
    Public Function EndInvokeServiceSeparate(ByVal asyncResult As System.IAsyncResult, ByRef outResultMessage As String, ByRef outParam As Param, ByRef outLocs() As Loc, ByRef outPnts() As Pnt, ByRef outRns() As Rn, ByRef outTrds() As Trd, ByRef outNWInfo As NWInfo) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        outResultMessage = CType(results(1), String)
        outParam = CType(results(2), Param)
        outLocs = CType(results(3), Loc())
        outPnts = CType(results(4), Pnt())
        outRns = CType(results(5), Rn())
        outTrds = CType(results(6), Trd())
        outNWInfo = CType(results(7), NWInfo)
        Return CType(results(0), Boolean)
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.zalsano.co.jp/DCWS/GetNearestLink", RequestNamespace:="http://distcalc.zalsano.co.jp/DCWS", ResponseNamespace:="http://distcalc.zalsano.co.jp/DCWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetNearestLink(ByVal Env As Environ, ByVal Datum As Integer, ByVal CoordinateFormat As Integer, ByVal Lon As String, ByVal Lat As String, ByVal Range As Integer, ByVal NotUseHiway As Integer, ByRef LinkCode As String) As Integer
        ' Lon and Lat are sent as strings exactly as the caller formats them. LinkCode is also
        ' sent, with its current value, because it is ByRef.
        Dim results() As Object = Me.Invoke("GetNearestLink", New Object() {Env, Datum, CoordinateFormat, Lon, Lat, Range, NotUseHiway, LinkCode})
        ' LinkCode is the only ByRef parameter, so it occupies slot 1 and the Integer return stays
        ' in slot 0.
        LinkCode = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function

    Public Function BeginGetNearestLink(ByVal Env As Environ, ByVal Datum As Integer, ByVal CoordinateFormat As Integer, ByVal Lon As String, ByVal Lat As String, ByVal Range As Integer, ByVal NotUseHiway As Integer, ByVal LinkCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetNearestLink", New Object() {Env, Datum, CoordinateFormat, Lon, Lat, Range, NotUseHiway, LinkCode}, callback, asyncState)
    End Function

    Public Function EndGetNearestLink(ByVal asyncResult As System.IAsyncResult, ByRef LinkCode As String) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        LinkCode = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.zalsano.co.jp/DCWS/GetCensusTrafficAndLinkShape", RequestNamespace:="http://distcalc.zalsano.co.jp/DCWS", ResponseNamespace:="http://distcalc.zalsano.co.jp/DCWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCensusTrafficAndLinkShape(ByVal Environ As Environ, ByVal LinkCode As String, ByVal Datum As Integer, ByVal CoordinateFormat As Integer, ByRef CensusTraffic As Integer, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByRef LinkShape() As Pnt) As Integer
        ' CensusTraffic and LinkShape are both sent with their current values and then overwritten
        ' from slots 1 and 2 in that order.
        Dim results() As Object = Me.Invoke("GetCensusTrafficAndLinkShape", New Object() {Environ, LinkCode, Datum, CoordinateFormat, CensusTraffic, LinkShape})
        CensusTraffic = CType(results(1), Integer)
        LinkShape = CType(results(2), Pnt())
        Return CType(results(0), Integer)
    End Function

    Public Function BeginGetCensusTrafficAndLinkShape(ByVal Environ As Environ, ByVal LinkCode As String, ByVal Datum As Integer, ByVal CoordinateFormat As Integer, ByVal CensusTraffic As Integer, ByVal LinkShape() As Pnt, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCensusTrafficAndLinkShape", New Object() {Environ, LinkCode, Datum, CoordinateFormat, CensusTraffic, LinkShape}, callback, asyncState)
    End Function

    Public Function EndGetCensusTrafficAndLinkShape(ByVal asyncResult As System.IAsyncResult, ByRef CensusTraffic As Integer, ByRef LinkShape() As Pnt) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        CensusTraffic = CType(results(1), Integer)
        LinkShape = CType(results(2), Pnt())
        Return CType(results(0), Integer)
    End Function

    ''' <summary>
    ''' The polygon array and NWInfo are in/out: whatever the caller passes is sent, and both
    ''' variables are replaced from the reply.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.zalsano.co.jp/DCWS/CalcDivideArea", RequestNamespace:="http://distcalc.zalsano.co.jp/DCWS", ResponseNamespace:="http://distcalc.zalsano.co.jp/DCWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function CalcDivideArea(ByVal Environ As Environ, ByVal CAParam As CAParam, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByRef DividePolygon() As Pnt, ByRef NWInfo As NWInfo) As Integer
        Dim results() As Object = Me.Invoke("CalcDivideArea", New Object() {Environ, CAParam, DividePolygon, NWInfo})
        DividePolygon = CType(results(1), Pnt())
        NWInfo = CType(results(2), NWInfo)
        Return CType(results(0), Integer)
    End Function

    Public Function BeginCalcDivideArea(ByVal Environ As Environ, ByVal CAParam As CAParam, ByVal DividePolygon() As Pnt, ByVal NWInfo As NWInfo, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CalcDivideArea", New Object() {Environ, CAParam, DividePolygon, NWInfo}, callback, asyncState)
    End Function

    Public Function EndCalcDivideArea(ByVal asyncResult As System.IAsyncResult, ByRef DividePolygon() As Pnt, ByRef NWInfo As NWInfo) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        DividePolygon = CType(results(1), Pnt())
        NWInfo = CType(results(2), NWInfo)
        Return CType(results(0), Integer)
    End Function

    ''' <summary>
    ''' Same slot layout as CalcDivideArea: Integer return at 0, Pnts at 1, NWInfo at 2.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.zalsano.co.jp/DCWS/CalcArea", RequestNamespace:="http://distcalc.zalsano.co.jp/DCWS", ResponseNamespace:="http://distcalc.zalsano.co.jp/DCWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function CalcArea(ByVal Environ As Environ, ByVal CAParam As CAParam, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByRef Pnts() As Pnt, ByRef NWInfo As NWInfo) As Integer
        Dim results() As Object = Me.Invoke("CalcArea", New Object() {Environ, CAParam, Pnts, NWInfo})
        Pnts = CType(results(1), Pnt())
        NWInfo = CType(results(2), NWInfo)
        Return CType(results(0), Integer)
    End Function

    Public Function BeginCalcArea(ByVal Environ As Environ, ByVal CAParam As CAParam, ByVal Pnts() As Pnt, ByVal NWInfo As NWInfo, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CalcArea", New Object() {Environ, CAParam, Pnts, NWInfo}, callback, asyncState)
    End Function

    Public Function EndCalcArea(ByVal asyncResult As System.IAsyncResult, ByRef Pnts() As Pnt, ByRef NWInfo As NWInfo) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Pnts = CType(results(1), Pnt())
        NWInfo = CType(results(2), NWInfo)
        Return CType(results(0), Integer)
    End Function

    ''' <summary>
    ''' GeoLocs is ByRef, so the caller's GeoLoc array is both sent in the request and replaced by
    ''' the returned array at slot 1.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.zalsano.co.jp/DCWS/CalcOneWay", RequestNamespace:="http://distcalc.zalsano.co.jp/DCWS", ResponseNamespace:="http://distcalc.zalsano.co.jp/DCWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function CalcOneWay(ByVal Environ As Environ, ByVal COWParam As COWParam, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> ByRef GeoLocs() As GeoLoc, ByRef NWInfo As NWInfo) As Integer
        Dim results() As Object = Me.Invoke("CalcOneWay", New Object() {Environ, COWParam, GeoLocs, NWInfo})
        GeoLocs = CType(results(1), GeoLoc())
        NWInfo = CType(results(2), NWInfo)
        Return CType(results(0), Integer)
    End Function

    Public Function BeginCalcOneWay(ByVal Environ As Environ, ByVal COWParam As COWParam, ByVal GeoLocs() As GeoLoc, ByVal NWInfo As NWInfo, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CalcOneWay", New Object() {Environ, COWParam, GeoLocs, NWInfo}, callback, asyncState)
    End Function

    Public Function EndCalcOneWay(ByVal asyncResult As System.IAsyncResult, ByRef GeoLocs() As GeoLoc, ByRef NWInfo As NWInfo) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        GeoLocs = CType(results(1), GeoLoc())
        NWInfo = CType(results(2), NWInfo)
        Return CType(results(0), Integer)
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://distcalc.zalsano.co.jp/DCWS/GetDCWSMessage", RequestNamespace:="http://distcalc.zalsano.co.jp/DCWS", ResponseNamespace:="http://distcalc.zalsano.co.jp/DCWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetDCWSMessage(ByVal Environ As Environ, ByVal MsgNumber As Integer) As String
        ' With no ByRef parameters, the reply array carries only the String result in slot 0.
        Dim results() As Object = Me.Invoke("GetDCWSMessage", New Object() {Environ, MsgNumber})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetDCWSMessage(ByVal Environ As Environ, ByVal MsgNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetDCWSMessage", New Object() {Environ, MsgNumber}, callback, asyncState)
    End Function

    Public Function EndGetDCWSMessage(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function
End Class

''' <summary>
''' Mirrors InvokeServiceSeparate's parameters in one record: Command and Environ as inputs,
''' ResultMessage, Pnts, Rns, Trds and NWInfo as outputs, and Param and Locs in both directions.
''' XmlSerializer writes public fields as child elements in declaration order, so reordering fields
''' changes the wire layout.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class DCCommand

    Public Command As String

    Public ResultMessage As String

    Public Environ As Environ

    Public Param As Param

    ''' <summary>
    ''' With IsNullable False, null entries in the array are not written as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
    Public Locs() As Loc

    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
    Public Pnts() As Pnt

    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
    Public Rns() As Rn

    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
    Public Trds() As Trd

    Public NWInfo As NWInfo
End Class

''' <summary>
''' Sent as the first argument of every operation except InvokeService, where it rides inside
''' DCCommand. Its fields are plain data for the server and do not affect where the proxy posts the
''' request.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class Environ

    Public UserID As String

    Public UUID As String

    Public HWUID As String

    Public WSUrl As String

    Public Host As String

    ''' <summary>
    ''' Value-type fields such as this Integer are always serialized, so an unset Port goes out as 0
    ''' rather than being omitted.
    ''' </summary>
    Public Port As Integer
End Class

''' <summary>
''' Carries the same address and coordinate fields as GeoPnt, plus the time, distance, highway and
''' toll counters also found on Loc. This is the element type of the array that CalcOneWay sends and
''' replaces.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class GeoLoc

    Public SearchString As String

    Public GeoLevel As Integer

    Public AddrCode As String

    Public Address As String

    Public RestAddress As String

    Public ZipCode As String

    Public Node As String

    Public Lon As String

    Public Lat As String

    ''' <summary>
    ''' Like every Integer field in these records, an unset value goes out as 0.
    ''' </summary>
    Public Time As Integer

    Public DSec As Integer

    Public Dist As Integer

    Public HighwayTime As Integer

    Public HighwayDSec As Integer

    Public HighwayDist As Integer

    ''' <summary>
    ''' The five Toll_ fields, SS through LL, recur with the same names on Trd, Rn and Loc.
    ''' </summary>
    Public Toll_SS As Integer

    Public Toll_S As Integer

    Public Toll_M As Integer

    Public Toll_L As Integer

    Public Toll_LL As Integer

    Public Tag As String
End Class

''' <summary>
''' Passed to CalcOneWay. It shares Datum, CoordinateFormat, CalcKind, NotUseHiway, StartGeoPnt,
''' AreaKind, AreaRange and AreaDirection with CAParam, which adds the polygon fields.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class COWParam

    Public Datum As Integer

    Public CoordinateFormat As Integer

    Public CalcKind As Integer

    Public NotUseHiway As Integer

    ''' <summary>
    ''' A reference field: when it is Nothing, the element is left out of the request rather than
    ''' sent empty.
    ''' </summary>
    Public StartGeoPnt As GeoPnt

    Public AreaKind As Integer

    Public AreaRange As Integer

    Public AreaDirection As Integer
End Class

''' <summary>
''' Embedded as StartGeoPnt in both COWParam and CAParam; unlike GeoLoc, it has no time, distance or
''' toll fields.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class GeoPnt

    Public SearchString As String

    Public GeoLevel As Integer

    Public AddrCode As String

    Public Address As String

    Public RestAddress As String

    Public ZipCode As String

    Public Lon As String

    Public Lat As String

    Public Node As String
End Class

''' <summary>
''' Used by both CalcArea and CalcDivideArea; its extra fields over COWParam are PolygonKind,
''' PolygonLevel and DonutPolygonLevel.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class CAParam

    Public Datum As Integer

    Public CoordinateFormat As Integer

    Public CalcKind As Integer

    Public NotUseHiway As Integer

    Public PolygonKind As Integer

    Public StartGeoPnt As GeoPnt

    Public AreaKind As Integer

    Public AreaRange As Integer

    Public PolygonLevel As Integer

    Public DonutPolygonLevel As Integer

    Public AreaDirection As Integer
End Class

''' <summary>
''' Returned as a ByRef output by InvokeService (inside DCCommand), InvokeServiceSeparate,
''' CalcDivideArea, CalcArea and CalcOneWay.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class NWInfo

    Public Folder As String

    Public Note As String

    Public IsDetailExist As Boolean

    Public IsTollExist As Boolean

    ''' <summary>
    ''' Guid fields are value types, so both NWID fields are always serialized, as strings in the
    ''' standard Guid text form.
    ''' </summary>
    Public NWID As System.Guid

    Public NWID_WithoutSpeed As System.Guid
End Class

''' <summary>
''' Element type of DCCommand.Trds and the outTrds array; it carries in and out name pairs, five
''' toll amounts and a distance.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class Trd

    Public InRdName As String

    Public InICName As String

    Public OutRdName As String

    Public OutICName As String

    Public Toll_SS As Integer

    Public Toll_S As Integer

    Public Toll_M As Integer

    Public Toll_L As Integer

    Public Toll_LL As Integer

    Public Dist As Integer
End Class

''' <summary>
''' Element type of DCCommand.Rns and the outRns array. It combines the two flag integers, a code
''' and a name with the time, distance, toll and coordinate fields used elsewhere.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class Rn

    Public LocFlag As Integer

    Public LinkFlag As Integer

    Public NLCode As String

    Public Name As String

    Public Time As Integer

    Public DSec As Integer

    Public Dist As Integer

    Public ICType As Integer

    Public Toll_SS As Integer

    Public Toll_S As Integer

    Public Toll_M As Integer

    Public Toll_L As Integer

    Public Toll_LL As Integer

    Public Lon As String

    Public Lat As String
End Class

''' <summary>
''' Only a coordinate pair kept as strings. It is the element type for outPnts, LinkShape,
''' DividePolygon and the Pnts arrays.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class Pnt

    Public Lon As String

    Public Lat As String
End Class

''' <summary>
''' Element type of DCCommand.Locs and of inLocs and outLocs, so the same records are sent and
''' received.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class Loc

    Public Node As String

    Public Lon As String

    Public Lat As String

    Public Time As Integer

    Public DSec As Integer

    Public Dist As Integer

    Public HighwayTime As Integer

    Public HighwayDSec As Integer

    Public HighwayDist As Integer

    Public Toll_SS As Integer

    Public Toll_S As Integer

    Public Toll_M As Integer

    Public Toll_L As Integer

    Public Toll_LL As Integer

    Public Tag As String
End Class

''' <summary>
''' Travels in both directions: InvokeServiceSeparate sends inParam and receives outParam of this
''' type, and InvokeService carries it inside DCCommand. Fields prefixed CalcRoute_ and CalcArea_
''' sit alongside the shared Datum, CoordinateFormat, CalcKind and NotUseHiway settings.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://distcalc.zalsano.co.jp/DCWS")> _
Public Class Param

    Public Datum As Integer

    Public CoordinateFormat As Integer

    Public CalcKind As Integer

    Public NotUseHiway As Integer

    Public LocsOutput As Integer

    Public PntsOutput As Integer

    Public RnsOutput As Integer

    Public TrdsOutput As Integer

    Public CalcRoute_HighwayOutput As Integer

    Public CalcRoute_TollOutput As Integer

    Public CalcRoute_RouteKind As Integer

    Public CalcArea_StartNode As String

    Public CalcArea_StartLon As String

    Public CalcArea_StartLat As String

    Public CalcArea_AreaKind As Integer

    Public CalcArea_Range As Integer

    Public CalcArea_PolygonLevel As Integer

    Public CalcArea_AreaDirection As Integer
End Class
