Imports System.Reflection
Imports System.Xml
Imports mshtml

' Tests share the working directory and My.Settings, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers: a fresh working directory and default settings for each test, reflection on Form1's
''' private members, and a closer that answers the modal dialogs a step opens.
''' </summary>
Public MustInherit Class WorkDirTest
    Implements IDisposable

    Protected ReadOnly WorkDir As String = Path.Combine(Path.GetTempPath(), "blogtool-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oldDir As String = Environment.CurrentDirectory

    Protected Sub New()
        Directory.CreateDirectory(WorkDir)
        Environment.CurrentDirectory = WorkDir
        Settings.Reset()
        Settings.Code = ""
        Settings.KKType = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = oldDir
        Directory.Delete(WorkDir, True)
    End Sub

    Friend Shared ReadOnly Property Settings As BlogAutoUpdateToolForMovie.My.MySettings
        Get
            Return BlogAutoUpdateToolForMovie.My.MySettings.Default
        End Get
    End Property

    Protected Shared Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Try
            Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Protected Shared Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Protected Shared Sub SetPrivate(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(target, value)
    End Sub

    Protected Shared Function NewForm1() As BlogAutoUpdateToolForMovie.Form1
        Return New BlogAutoUpdateToolForMovie.Form1()
    End Function

    ''' <summary>
    ''' Writes a file in the working directory, in Shift-JIS for the program's text lists.
    ''' </summary>
    Protected Shared Sub WriteText(ByVal fileName As String, ByVal text As String)
        File.WriteAllText(fileName, text, System.Text.Encoding.GetEncoding("Shift-JIS"))
    End Sub
End Class

''' <summary>
''' While it lives, hands every modal dialog that opens to the given action (if any), records its
''' type and text, and closes it.
''' </summary>
Public Class DialogCloser
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly action As Action(Of Form)
    Private ReadOnly grace As TimeSpan
    Private ReadOnly firstSeen As New Dictionary(Of Form, DateTime)
    Private ReadOnly busy As New HashSet(Of Form)
    Private WithEvents timer As New Timer() With {.Interval = 100}

    ''' <param name="graceSeconds">how long a dialog may stay open before it is closed</param>
    Public Sub New(Optional ByVal action As Action(Of Form) = Nothing, Optional ByVal graceSeconds As Integer = 0)
        Me.action = action
        Me.grace = TimeSpan.FromSeconds(graceSeconds)
        Me.timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso Not Me.busy.Contains(f) Then
                If Not Me.firstSeen.ContainsKey(f) Then Me.firstSeen(f) = DateTime.Now
                If DateTime.Now - Me.firstSeen(f) < Me.grace Then Continue For
                Me.firstSeen.Remove(f)
                ' Mono's message box draws its text, which it keeps in msgbox_text.
                Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Me.Seen.Add(f.GetType().Name & ":" & f.Text & ":" & If(text IsNot Nothing, text.GetValue(f), String.Join("|", f.Controls.Cast(Of Control)().Select(Function(c) c.Text))))
                ' Answered outside this tick, so that a dialog the answer opens is closed too.
                Me.busy.Add(f)
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    If action IsNot Nothing Then action(f)
                                                    If f.Visible Then f.Close()
                                                    Me.busy.Remove(f)
                                                End Sub))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.timer.Dispose()
    End Sub
End Class

''' <summary>
''' An element of a test page: every MSHTML element type at once, with the values a step reads
''' and a record of the clicks and submits it receives.
''' </summary>
Public Class TestElement
    Implements HTMLInputElement, HTMLInputTextElement, HTMLOptionButtonElement,
        HTMLFormElement, HTMLSelectElement, HTMLTextAreaElement, HTMLAnchorElement, HTMLIFrame

    Public TagName As String
    Public Id As String
    Public Clicked As Boolean
    Public Submitted As Boolean
    Public Property Form As TestElement

    Public Sub New(ByVal tagName As String, Optional ByVal id As String = Nothing, Optional ByVal name As String = Nothing)
        Me.TagName = tagName
        Me.Id = id
        Me.name = name
    End Sub

    Public Property innerText As String Implements IHTMLElement.innerText
    Public Property outerText As String Implements IHTMLElement.outerText
    Public Property innerHTML As String Implements IHTMLElement.innerHTML
    Public Property value As Object Implements IHTMLElement.value
    Public Property alt As String Implements IHTMLElement.alt
    Public Property name As String Implements HTMLInputElement.name
    Public Property checked As Boolean Implements HTMLOptionButtonElement.checked
    Public Property selectedIndex As Integer Implements HTMLSelectElement.selectedIndex
    Public Property href As String Implements HTMLAnchorElement.href
    Public Property src As String Implements HTMLIFrame.src

    Private ReadOnly Property FormElement As HTMLFormElement Implements HTMLSelectElement.form, HTMLTextAreaElement.form
        Get
            Return Me.Form
        End Get
    End Property

    Public Sub click() Implements IHTMLElement.click
        Me.Clicked = True
    End Sub

    Public Sub scrollIntoView() Implements IHTMLElement.scrollIntoView
    End Sub

    Public Sub submit() Implements HTMLFormElement.submit
        Me.Submitted = True
    End Sub
End Class

''' <summary>
''' A test page: a list of elements searched by tag, name and id.
''' </summary>
Public Class TestDocument
    Implements HTMLDocument

    Public ReadOnly Elements As New List(Of TestElement)
    Public Property url As String = "http://example.test/" Implements HTMLDocument.url
    Public Property body As IHTMLElement = New TestElement("body") Implements HTMLDocument.body

    Public Sub New(ByVal ParamArray elements() As TestElement)
        Me.Elements.AddRange(elements)
    End Sub

    Public Function getElementsByTagName(ByVal v As String) As IHTMLElementCollection Implements HTMLDocument.getElementsByTagName
        Return New Collection(Me.Elements.Where(Function(e) String.Equals(e.TagName, v, StringComparison.OrdinalIgnoreCase)))
    End Function

    Public Function getElementsByName(ByVal v As String) As IHTMLElementCollection Implements HTMLDocument.getElementsByName
        Return New Collection(Me.Elements.Where(Function(e) e.name = v))
    End Function

    Public Function getElementById(ByVal v As String) As IHTMLElement Implements HTMLDocument.getElementById
        Return Me.Elements.FirstOrDefault(Function(e) e.Id = v)
    End Function

    Private Class Collection
        Implements IHTMLElementCollection

        Private ReadOnly items As List(Of TestElement)

        Public Sub New(ByVal items As IEnumerable(Of TestElement))
            Me.items = items.ToList()
        End Sub

        Public Function item(Optional ByVal name As Object = Nothing, Optional ByVal index As Object = Nothing) As Object Implements IHTMLElementCollection.item
            Return If(CInt(index) < Me.items.Count, Me.items(CInt(index)), Nothing)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.items.GetEnumerator()
        End Function
    End Class
End Class
