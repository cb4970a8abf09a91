Imports System
Imports System.Windows.Forms
Imports System.Xml
Imports System.Web
Imports System.Text
Imports mshtml
Imports System.Security.Cryptography
Imports System.Windows.Forms.HtmlElement
Imports System.Collections

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call releases the container, not finalization; Timer1, Timer2
        ' and Timer_ForSleep were created with Me.components, so disposing it also disposes them.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not components exists, so the form and its child controls
        ' are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_ForSleep = New System.Windows.Forms.Timer(Me.components)
        Me.Button4 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Controls.Add(Me.WebBrowser2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 333)
        Me.Panel1.TabIndex = 1
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(680, 333)
        Me.WebBrowser1.TabIndex = 2
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser2.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(680, 333)
        Me.WebBrowser2.TabIndex = 2
        Me.WebBrowser2.Visible = False
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 333)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(680, 3)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Button4)
        Me.Panel11.Controls.Add(Me.ProgressBar1)
        Me.Panel11.Controls.Add(Me.Button3)
        Me.Panel11.Controls.Add(Me.Button2)
        Me.Panel11.Controls.Add(Me.Button1)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 336)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(680, 34)
        Me.Panel11.TabIndex = 14
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(168, 4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(343, 23)
        Me.ProgressBar1.TabIndex = 19
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(6, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "設定変更"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(598, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "OFF"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(517, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "ON"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Timer_ForSleep
        '
        Me.Timer_ForSleep.Interval = 50
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(87, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "ヘルプ"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 370)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PetaToolForAmeba"
        Me.Panel1.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Both browsers fill Panel1 at the same position, and WebBrowser2 starts hidden, so only
    ''' WebBrowser1 shows until code changes Visible.
    ''' </summary>
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' None of the three timers is enabled by the designer, so none ticks until code starts it:
    ''' Timer1 at 3000 ms and Timer_ForSleep at 50 ms once enabled.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer_ForSleep As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button

    ''' <summary>
    ''' Being a Const, this value is fixed when the program is built, so any branch on it cannot
    ''' change while the program runs.
    ''' </summary>
    Private Const IS_PREMIUM As Boolean = False

    Private ReadOnly MINIMUM_VALUE As Decimal = 5000

    Private Const KEY_VALUE As String = "Enter_Key51f"
    Private Const AN_VALUE As String = "Open_Key_Normal_051"
    Private Const AN_VALUE_PREMIUM As String = "Open_Key_Premium_81"
    Private Const PASS_KEY_VALUE As String = "Pass_Key_01_Password_String_Text_Angou"

    Private PRODUCT_NAME As String = Application.ProductName
    ''' <summary>
    ''' This is a format string with two placeholders, so String.Format(ME_TEXT, 3, 10) yields the
    ''' product name followed by " [ 3/10 ]".
    ''' </summary>
    Private ME_TEXT As String = PRODUCT_NAME + " [ {0}/{1} ]"

    ''' <summary>
    ''' Text handled through this field is encoded as Shift-JIS rather than the framework's UTF-8
    ''' default.
    ''' </summary>
    Private ReadOnly TEXT_ENCODING As Encoding = Encoding.GetEncoding("Shift-JIS")

    Private maxCount As Long = 0
    ''' <summary>
    ''' Both indexes start at -1, outside any zero-based position.
    ''' </summary>
    Private currentIndex As Long = -1
    Private currentParentIndex As Long = -1

    Private updatedUrlList As String

    Private NGDescList() As String = Nothing

    ''' <summary>
    ''' These four lists are created empty with the form, so they are never Nothing at start, unlike
    ''' the arrays and XmlDocuments around them.
    ''' </summary>
    Private urlList As ArrayList = New ArrayList
    Private titleList As ArrayList = New ArrayList
    Private descList As ArrayList = New ArrayList
    Private rssTypeList As ArrayList = New ArrayList
    Private loginData As XmlDocument = Nothing
    Private rssData As XmlDocument = Nothing
    Private whatsnewRssList() As String = Nothing

    Private pastUrl As String = ""


    ''' <summary>
    ''' The value is captured once, when the form instance is built, and is formatted with the
    ''' current culture.
    ''' </summary>
    Private startUpDate As String = DateTime.Now.ToString()

    
    Private isClose As Boolean = False
    Private isExistTarget As Boolean = True
    Private isDoBrowserProcess As Boolean = False

    Private addedNewsItemCount As Integer = 0
    Private addedSiyouNewsItemCount As Integer = 0

    Private Const RSS_YAHOO As String = "http://headlines.yahoo.co.jp/rss/"
    Private Const RSS_LIVEDOOR As String = "http://news.livedoor.com/topics/"
    Private Const RSS_YOUTUBE1 As String = "http://youtube.com/rss/"
    Private Const RSS_YOUTUBE2 As String = "http://www.youtube.com/rss/"
    Private Const RSS_YOUTUBE3 As String = "http://gdata.youtube.com/feeds/"
    Private Const RSS_NIKOVIDEO1 As String = "http://zio3.net/nicoRss/"

    Private Const URL_BLANK As String = "about:blank"
    Private Const WINDOW_TARGET_NAME As String = "WINDOW_TARGET_NAME"

    Private isSubmitted As Boolean = False
    Private submittedCount As Integer = 0

    Private Const INTERVAL500 As Integer = 500
    Private Const INTERVAL5000 As Integer = 5000

    ''' <summary>
    ''' The path is computed once, at construction, under the per-user local application data
    ''' folder.
    ''' </summary>
    Private ReadOnly TEMP_FILENAME2 As String = Application.LocalUserAppDataPath & "\rss.html"

    Friend blogAddEntryUrl As String = ""

    Private blogTarget As BLOG_TARGET_TYPE

    Private loginId As String = ""
    Private loginPass As String = ""
    Private loginCheckBoxValue As Boolean = True
    Private loginDomain As String = ""
    Private loginBlog As String = ""
    Private isReadEndRssItem As Boolean = True

    Private sleepCount As Integer = 0

    ''' <summary>
    ''' These Friend lists start as Nothing, so code elsewhere in the assembly must assign them
    ''' before they are read.
    ''' </summary>
    Friend textList As ArrayList = Nothing
    Friend categoryList As ArrayList = Nothing
    Friend autoCrLfList As ArrayList = Nothing
    Friend categoryList2 As ArrayList = Nothing
    Friend tagList As ArrayList = Nothing

    Private currentLoginIdForFC2 As String = ""

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The ON and OFF buttons share one OnOff routine and differ only in the flag they pass.
        OnOff(True)
    End Sub


    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OnOff(False)
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Panel1 is docked Top and Panel11 fills whatever remains, so this sets the browser area's
        ' height; for a form Height of 400, Panel1 becomes 335, leaving 65 pixels for the window
        ' frame, the 3-pixel splitter and the button row.
        Me.Panel1.Height = Me.Height - 65

    End Sub
End Class
