''' <summary>
''' Returns the browser document's outer HTML with every line feed and tab removed; carriage returns
''' stay.
''' </summary>
Module FNC_TAG

    Function FNC_GET_HTML(objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo catchL0
        Return Replace(Replace(DirectCast(objO.Document.DocumentElement, Gecko.GeckoHtmlElement).OuterHtml, vbLf, ""), vbTab, "")
catchL0:
        SUB_ERROR_CHK("FNC_TAG", "FNC_GET_HTML", Err.Number, Err.Description, Nothing)
    End Function

End Module
