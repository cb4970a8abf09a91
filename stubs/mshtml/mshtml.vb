' Stand-in for Internet Explorer's MSHTML interop assembly (Microsoft.mshtml), which is not served
' here and needs IE's COM objects. It declares, as plain interfaces, only the types and members
' that the program calls; a test builds a document that implements them.
Imports System.Collections

Namespace mshtml

    Public Interface HTMLDocument
        ReadOnly Property body As IHTMLElement
        ReadOnly Property url As String
        Function getElementsByTagName(ByVal v As String) As IHTMLElementCollection
        Function getElementsByName(ByVal v As String) As IHTMLElementCollection
        Function getElementById(ByVal v As String) As IHTMLElement
    End Interface

    Public Interface IHTMLElementCollection
        Inherits IEnumerable
        Function item(Optional ByVal name As Object = Nothing, Optional ByVal index As Object = Nothing) As Object
    End Interface

    ''' <summary>
    ''' Unlike MSHTML's own IHTMLElement, which has no value or alt property, this interface
    ''' declares both, so code here can read them from any element without a cast.
    ''' </summary>
    Public Interface IHTMLElement
        ReadOnly Property innerText As String
        ReadOnly Property outerText As String
        ReadOnly Property innerHTML As String
        Property value As Object
        ReadOnly Property alt As String
        Sub click()
        Sub scrollIntoView()
    End Interface

    Public Interface HTMLInputElement
        Inherits IHTMLElement
        ReadOnly Property name As String
    End Interface

    Public Interface HTMLInputTextElement
        Inherits IHTMLElement
    End Interface

    Public Interface HTMLOptionButtonElement
        Inherits IHTMLElement
        Property checked As Boolean
    End Interface

    Public Interface HTMLFormElement
        Inherits IHTMLElement
        Sub submit()
    End Interface

    Public Interface HTMLSelectElement
        Inherits IHTMLElement
        Property selectedIndex As Integer
        ReadOnly Property form As HTMLFormElement
    End Interface

    Public Interface HTMLTextAreaElement
        Inherits IHTMLElement
        ReadOnly Property form As HTMLFormElement
    End Interface

    Public Interface HTMLAnchorElement
        Inherits IHTMLElement
        ReadOnly Property href As String
    End Interface

    Public Interface HTMLIFrame
        Inherits IHTMLElement
        ReadOnly Property src As String
    End Interface

End Namespace
