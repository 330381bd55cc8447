' Stand-in for the Gecko engine's browser control (Geckofx is not served here and is a renderer):
' a WinForms control that renders nothing. Loading, the DOM and form submission are handed on to
' AngleSharp; the load events come from the message loop, as a browser's do.
Imports AngleSharp
Imports AngleSharp.Dom

Namespace Gecko
    Public Class GeckoWebBrowser
        Inherits Control

        Private ReadOnly objContext As IBrowsingContext = BrowsingContext.[New](Configuration.Default.WithDefaultLoader())

        Public Event Navigating As EventHandler
        Public Event Navigated As EventHandler
        Public Event DocumentCompleted As EventHandler
        Public Event ReadyStateChange As EventHandler

        Public ReadOnly Property IsBusy As Boolean
        ' No script runs in the stand-in, so no request is ever pending behind a page.
        Public ReadOnly Property IsAjaxBusy As Boolean = False
        Public ReadOnly Property Document As GeckoDomDocument

        Public Sub Navigate(strUrl As String)
            If strUrl.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then
                Load(Function(c) c.OpenAsync(Sub(r) r.Content(System.IO.File.ReadAllText(New Uri(strUrl).LocalPath)).Address(strUrl)))
            Else
                Load(Function(c) c.OpenAsync(strUrl))
            End If
        End Sub

        ' Starts a navigation: Navigating now; the page is fetched in the background, and the
        ' other events follow from the message loop once it is there, failed or not.
        Friend Sub Load(fncOpen As Func(Of IBrowsingContext, Task(Of IDocument)))
            _IsBusy = True
            RaiseEvent Navigating(Me, EventArgs.Empty)
            Dim objTask As Task(Of IDocument) = Task.Run(Function() fncOpen(objContext))
            Dim objTimer As New Timer With {.Interval = 10}
            AddHandler objTimer.Tick, Sub()
                                          If Not objTask.IsCompleted Then Exit Sub
                                          objTimer.Dispose()
                                          Loaded(objTask)
                                      End Sub
            objTimer.Start()
        End Sub

        Private Sub Loaded(t As Task(Of IDocument))
            Dim objD As IDocument = If(t.IsFaulted, Nothing, t.Result)
            ' A page that could not be had is shown as an empty one.
            If objD Is Nothing Then objD = New AngleSharp.Html.Parser.HtmlParser().ParseDocument("")
            _Document = New GeckoDomDocument(Me, objD)
            _IsBusy = False
            RaiseEvent Navigated(Me, EventArgs.Empty)
            RaiseEvent DocumentCompleted(Me, EventArgs.Empty)
            RaiseEvent ReadyStateChange(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
