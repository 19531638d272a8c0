Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

''' <summary>
''' J31, the AxTvc wrapper, and J32, TVCLib's interop: the event provider's cookie bookkeeping
''' against a connection point (New Tvc's instrument serves every scope test).
''' </summary>
Public Class LibraryTests

    ''' <summary>
    ''' ServiceRequest raised through the multicaster must reach handlers with the AxTvc itself as
    ''' sender, and a wrapper that was never sited must refuse its members with
    ''' InvalidActiveXStateException.
    ''' </summary>
    <Fact>
    Public Sub AxTvcRaisesServiceRequestAsItselfAndRefusesMembersBeforeAttaching()
        Ui.Run(Sub()
                   Dim ax As New AxTVCLib.AxTvc()
                   Dim sender As Object = Nothing
                   ' Capturing the sender lets the test check identity, not just that the handler
                   ' ran.
                   AddHandler ax.ServiceRequest, Sub(s, e) sender = s
                   Dim sink As New AxTVCLib.AxTvcEventMulticaster(ax)
                   ' Invoking the multicaster directly drives the route from the event sink to the
                   ' wrapper's ServiceRequest event with no COM object behind it.
                   sink.ServiceRequest()
                   Assert.Same(ax, sender)
                   ' Descriptor is a property, so it is read inside a Function lambda, and the
                   ' exception text must name the refused member.
                   Dim refused = Assert.Throws(Of AxHost.InvalidActiveXStateException)(Function() ax.Descriptor)
                   Assert.Contains("Descriptor", refused.ToString())
                   Assert.Throws(Of AxHost.InvalidActiveXStateException)(Sub() ax.WriteString("*idn?"))
                   ax.Dispose()
               End Sub)
    End Sub

    ''' <summary>
    ''' A connection point that hands out cookies 1, 2, ... and records what is unadvised.
    ''' </summary>
    Private Class Point
        Implements IConnectionPointContainer, IConnectionPoint
        ''' <summary>
        ''' Sinks are keyed by cookie so the test can fetch the sink advised for a given handler.
        ''' </summary>
        Public ReadOnly Sinks As New Dictionary(Of Integer, Object)
        ''' <summary>
        ''' Unadvised keeps cookies in call order, repeats included, so the test can check which
        ''' cookie went when.
        ''' </summary>
        Public ReadOnly Unadvised As New List(Of Integer)
        Public Asked As Guid
        Private nextCookie As Integer = 1

        Public Sub FindConnectionPoint(ByRef riid As Guid, <Out> ByRef ppCP As IConnectionPoint) Implements IConnectionPointContainer.FindConnectionPoint
            Asked = riid
            ppCP = Me
        End Sub
        ''' <summary>
        ''' The counter only grows, so cookies are never reused: the first Advise gets 1, the second
        ''' 2.
        ''' </summary>
        Public Sub Advise(pUnkSink As Object, <Out> ByRef pdwCookie As Integer) Implements IConnectionPoint.Advise
            pdwCookie = nextCookie
            Sinks(nextCookie) = pUnkSink
            nextCookie += 1
        End Sub
        ''' <summary>
        ''' Unadvise only records the cookie and leaves the sink in Sinks.
        ''' </summary>
        Public Sub Unadvise(dwCookie As Integer) Implements IConnectionPoint.Unadvise
            Unadvised.Add(dwCookie)
        End Sub
        Public Sub EnumConnectionPoints(<Out> ByRef ppEnum As IEnumConnectionPoints) Implements IConnectionPointContainer.EnumConnectionPoints
            Throw New NotSupportedException()
        End Sub
        Public Sub GetConnectionInterface(<Out> ByRef pIID As Guid) Implements IConnectionPoint.GetConnectionInterface
            Throw New NotSupportedException()
        End Sub
        ''' <summary>
        ''' Container and point are the same object, so either interface leads back to this Point.
        ''' </summary>
        Public Sub GetConnectionPointContainer(<Out> ByRef ppCPC As IConnectionPointContainer) Implements IConnectionPoint.GetConnectionPointContainer
            ppCPC = Me
        End Sub
        Public Sub EnumConnections(<Out> ByRef ppEnum As IEnumConnections) Implements IConnectionPoint.EnumConnections
            Throw New NotSupportedException()
        End Sub
    End Class

    ''' <summary>
    ''' Each AddHandler advises its own sink and keeps its own cookie: removing one handler
    ''' unadvises only its cookie, and Dispose unadvises the rest.
    ''' </summary>
    <Fact>
    Public Sub EventProviderKeepsOneCookiePerHandlerAndUnadvisesThem()
        Dim control As New Point()
        Dim provider As New TVCLib._DTvcEvents_EventProvider(control)
        Dim calls As New List(Of String)
        Dim first As TVCLib._DTvcEvents_ServiceRequestEventHandler = Sub() calls.Add("first")
        Dim second As TVCLib._DTvcEvents_ServiceRequestEventHandler = Sub() calls.Add("second")
        AddHandler provider.ServiceRequest, first
        AddHandler provider.ServiceRequest, second
        Assert.Equal(GetType(TVCLib._DTvcEvents).GUID, control.Asked)
        ' Firing the sink with cookie 2 reaches only the second handler, so each sink carries one
        ' delegate.
        CType(control.Sinks(2), TVCLib._DTvcEvents).ServiceRequest()
        Assert.Equal({"second"}, calls)
        RemoveHandler provider.ServiceRequest, first
        ' Only cookie 1 is unadvised; the second handler stays connected.
        Assert.Equal({1}, control.Unadvised)
        provider.Dispose()
        ' Dispose unadvises cookie 2 without repeating cookie 1.
        Assert.Equal({1, 2}, control.Unadvised)
    End Sub
End Class
