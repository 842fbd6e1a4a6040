' Stand-in for the browser engine CefSharp (not to be had here): the interfaces, handler base
' classes and enums MjamBrowser uses. The engine's work is done by ChromiumWebBrowser.vb.
Namespace CefSharp
    ''' <summary>
    ''' IWebBrowser, IBrowser, IFrame and IResponse declare no members in this stub, unlike
    ''' CefSharp, where each of them has many properties and methods.
    ''' </summary>
    Public Interface IWebBrowser
    End Interface

    Public Interface IBrowser
    End Interface

    Public Interface IFrame
    End Interface

    ''' <summary>
    ''' Only Url and Identifier are declared here. CefSharp's IRequest also has members such as
    ''' Method and Headers.
    ''' </summary>
    Public Interface IRequest
        ReadOnly Property Url As String
        ReadOnly Property Identifier As ULong
    End Interface

    Public Interface IResponse
    End Interface

    Public Enum FilterStatus
        NeedMoreData
        Done
        [Error]
    End Enum

    Public Enum UrlRequestStatus
        Unknown
        Success
        IoPending
        Canceled
        Failed
    End Enum

    Public Interface IResponseFilter
        Inherits IDisposable
        Function InitFilter() As Boolean
        Function Filter(dataIn As IO.Stream, ByRef dataInRead As Long, dataOut As IO.Stream, ByRef dataOutWritten As Long) As FilterStatus
    End Interface

    Public Interface IStringVisitor
        Inherits IDisposable
        Sub Visit(str As String)
    End Interface

    ''' <summary>
    ''' This stub declares only GetResourceRequestHandler, unlike CefSharp's IRequestHandler, which
    ''' also has callbacks such as OnBeforeBrowse.
    ''' </summary>
    Public Interface IRequestHandler
        Function GetResourceRequestHandler(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, isNavigation As Boolean,
                                           isDownload As Boolean, requestInitiator As String, ByRef disableDefaultHandling As Boolean) As IResourceRequestHandler
    End Interface

    ''' <summary>
    ''' Only two members here. CefSharp's IResourceRequestHandler also has OnBeforeResourceLoad and
    ''' other callbacks.
    ''' </summary>
    Public Interface IResourceRequestHandler
        Inherits IDisposable
        Function GetResourceResponseFilter(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, response As IResponse) As IResponseFilter
        Sub OnResourceLoadComplete(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, response As IResponse,
                                   status As UrlRequestStatus, receivedContentLength As Long)
    End Interface
End Namespace

Namespace CefSharp.Handler
    ''' <summary>Base class: the engine calls the interface, which hands on to the overridable members.</summary>
    Public Class RequestHandler
        Implements IRequestHandler

        Protected Overridable Function GetResourceRequestHandler(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, isNavigation As Boolean,
                                                                 isDownload As Boolean, requestInitiator As String, ByRef disableDefaultHandling As Boolean) As IResourceRequestHandler
            Return Nothing
        End Function

        Private Function IRequestHandler_GetResourceRequestHandler(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, isNavigation As Boolean,
                                                                   isDownload As Boolean, requestInitiator As String, ByRef disableDefaultHandling As Boolean) As IResourceRequestHandler Implements IRequestHandler.GetResourceRequestHandler
            Return GetResourceRequestHandler(chromiumWebBrowser, browser, frame, request, isNavigation, isDownload, requestInitiator, disableDefaultHandling)
        End Function
    End Class

    Public Class ResourceRequestHandler
        Implements IResourceRequestHandler

        Protected Overridable Function GetResourceResponseFilter(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, response As IResponse) As IResponseFilter
            Return Nothing
        End Function

        Protected Overridable Sub OnResourceLoadComplete(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, response As IResponse,
                                                         status As UrlRequestStatus, receivedContentLength As Long)
        End Sub

        Private Function IResourceRequestHandler_GetResourceResponseFilter(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, response As IResponse) As IResponseFilter Implements IResourceRequestHandler.GetResourceResponseFilter
            Return GetResourceResponseFilter(chromiumWebBrowser, browser, frame, request, response)
        End Function

        Private Sub IResourceRequestHandler_OnResourceLoadComplete(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, response As IResponse,
                                                                   status As UrlRequestStatus, receivedContentLength As Long) Implements IResourceRequestHandler.OnResourceLoadComplete
            OnResourceLoadComplete(chromiumWebBrowser, browser, frame, request, response, status, receivedContentLength)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
