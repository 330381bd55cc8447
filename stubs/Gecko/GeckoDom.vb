' Stand-in for the Gecko engine's DOM (Geckofx): the document and element classes that the
' program reads, each a thin wrapper over AngleSharp's DOM. Each element comes as the class for
' its tag.
Imports AngleSharp
Imports AngleSharp.Dom
Imports AngleSharp.Html.Dom
Imports Gecko.DOM

Namespace Gecko
    Public Class GeckoDomDocument
        Private ReadOnly objBrowser As GeckoWebBrowser
        Private ReadOnly objDocument As IDocument

        Friend Sub New(objB As GeckoWebBrowser, objD As IDocument)
            objBrowser = objB
            objDocument = objD
        End Sub

        Public Function GetElementById(strId As String) As GeckoHtmlElement
            Return GeckoHtmlElement.Create(objBrowser, objDocument.GetElementById(strId))
        End Function

        Public Function GetElementsByName(strName As String) As GeckoElementCollection
            Return New GeckoElementCollection(objBrowser, objDocument.GetElementsByName(strName))
        End Function

        Public ReadOnly Property Forms As GeckoElementCollection
            Get
                Return New GeckoElementCollection(objBrowser, objDocument.Forms)
            End Get
        End Property

        Public ReadOnly Property Body As GeckoHtmlElement
            Get
                Return GeckoHtmlElement.Create(objBrowser, objDocument.Body)
            End Get
        End Property

        Public ReadOnly Property DocumentElement As GeckoHtmlElement
            Get
                Return GeckoHtmlElement.Create(objBrowser, objDocument.DocumentElement)
            End Get
        End Property
    End Class

    Public Class GeckoElementCollection
        Private ReadOnly objItems As New List(Of GeckoHtmlElement)

        Friend Sub New(objB As GeckoWebBrowser, objElements As IEnumerable(Of IElement))
            For Each objE As IElement In objElements
                objItems.Add(GeckoHtmlElement.Create(objB, objE))
            Next
        End Sub

        Default Public ReadOnly Property Item(intI As Integer) As GeckoHtmlElement
            Get
                Return objItems(intI)
            End Get
        End Property

        Public ReadOnly Property Length As Integer
            Get
                Return objItems.Count
            End Get
        End Property
    End Class

    Public Class GeckoHtmlElement
        Protected ReadOnly objBrowser As GeckoWebBrowser
        Protected ReadOnly objElement As IElement

        Protected Friend Sub New(objB As GeckoWebBrowser, objE As IElement)
            objBrowser = objB
            objElement = objE
        End Sub

        ''' <summary>
        ''' Only input, button and form elements get their own class in this stub; every other tag,
        ''' anchors included, comes back as a plain GeckoHtmlElement, unlike Geckofx, which has
        ''' element classes for many more tags.
        ''' </summary>
        Friend Shared Function Create(objB As GeckoWebBrowser, objE As IElement) As GeckoHtmlElement
            If objE Is Nothing Then Return Nothing
            If TypeOf objE Is IHtmlInputElement Then Return New GeckoInputElement(objB, objE)
            If TypeOf objE Is IHtmlButtonElement Then Return New GeckoButtonElement(objB, objE)
            If TypeOf objE Is IHtmlFormElement Then Return New GeckoFormElement(objB, objE)
            Return New GeckoHtmlElement(objB, objE)
        End Function

        Public ReadOnly Property TextContent As String
            Get
                Return objElement.TextContent
            End Get
        End Property

        Public ReadOnly Property OuterHtml As String
            Get
                Return objElement.OuterHtml
            End Get
        End Property

        Public ReadOnly Property Style As GeckoStyle
            Get
                Return New GeckoStyle(objElement)
            End Get
        End Property
    End Class

    ' The element's style attribute; nothing is drawn from it.
    Public Class GeckoStyle
        Private ReadOnly objElement As IElement

        Friend Sub New(objE As IElement)
            objElement = objE
        End Sub

        Public Property CssText As String
            Get
                ' Gives the attribute exactly as written, unlike Gecko, whose cssText is
                ' serialized again from the parsed declarations, for example with a space after
                ' each colon.
                Return objElement.GetAttribute("style")
            End Get
            Set(value As String)
                objElement.SetAttribute("style", value)
            End Set
        End Property
    End Class
End Namespace

Namespace Gecko.DOM
    Public Class GeckoInputElement
        Inherits GeckoHtmlElement

        Friend Sub New(objB As GeckoWebBrowser, objE As IElement)
            MyBase.New(objB, objE)
        End Sub

        Private ReadOnly Property objInput As IHtmlInputElement
            Get
                Return objElement
            End Get
        End Property

        Public Property Value As String
            Get
                Return objInput.Value
            End Get
            Set(value As String)
                objInput.Value = value
            End Set
        End Property

        Public ReadOnly Property Name As String
            Get
                Return objInput.Name
            End Get
        End Property

        Public ReadOnly Property Checked As Boolean
            Get
                Return objInput.IsChecked
            End Get
        End Property

        ' As in a browser: a submit input submits its form with its own name=value, a radio button
        ' is checked and the others of its group are not; any other input takes AngleSharp's click.
        Public Sub Click()
            ' The form goes straight to navigation: no submit event fires and no page script runs,
            ' unlike Gecko, where the form's submit handlers run first and can cancel it.
            If objInput.Type = "submit" AndAlso objInput.Form IsNot Nothing Then
                GeckoFormElement.Submit(objBrowser, objInput.Form, objInput)
            ElseIf objInput.Type = "radio" Then
                For Each objR As IHtmlInputElement In objInput.Owner.GetElementsByName(objInput.Name).OfType(Of IHtmlInputElement)()
                    objR.IsChecked = objR Is objInput
                Next
            Else
                objInput.DoClick()
            End If
        End Sub
    End Class

    Public Class GeckoButtonElement
        Inherits GeckoHtmlElement

        Friend Sub New(objB As GeckoWebBrowser, objE As IElement)
            MyBase.New(objB, objE)
        End Sub

        Public ReadOnly Property Value As String
            Get
                Return DirectCast(objElement, IHtmlButtonElement).Value
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return DirectCast(objElement, IHtmlButtonElement).Name
            End Get
        End Property
    End Class

    Public Class GeckoFormElement
        Inherits GeckoHtmlElement

        Friend Sub New(objB As GeckoWebBrowser, objE As IElement)
            MyBase.New(objB, objE)
        End Sub

        Public Sub Submit()
            Submit(objBrowser, objElement, Nothing)
        End Sub

        ' The browser navigates to the form's submission, sent by objSubmitter where there is one.
        Friend Shared Sub Submit(objB As GeckoWebBrowser, objForm As IHtmlFormElement, objSubmitter As IHtmlElement)
            Dim objRequest As AngleSharp.Io.DocumentRequest = If(objSubmitter Is Nothing, objForm.GetSubmission(), objForm.GetSubmission(objSubmitter))
            objB.Load(Function(c) c.OpenAsync(objRequest))
        End Sub
    End Class
End Namespace
