' Stand-in for System.Windows.Forms.WebBrowser, HtmlDocument and HtmlElement: Mono has no browser engine (its
' WebBrowser loads nothing and has no Document). Compiled into EMP only off Windows (App.vbproj), where a type in the
' program's own source is taken before the framework's. It holds the page in a plain editable text view, loads local
' files on Navigate, raises DocumentCompleted, and answers the editor page's four script functions (GetContent,
' SetContent, SetSelectionContent, ClearUndo) through InvokeScript when the loaded page declares them.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace System.Windows.Forms

    Public Class WebBrowser
        Inherits TextBox

        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler

        Private mUrl As Uri
        Private mSource As String = ""
        Private mState As WebBrowserReadyState = WebBrowserReadyState.Uninitialized

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Both
        End Sub

        Public Property ScriptErrorsSuppressed As Boolean
        Public Property WebBrowserShortcutsEnabled As Boolean = True

        Public ReadOnly Property ReadyState As WebBrowserReadyState
            Get
                Return mState
            End Get
        End Property

        Public Property Url As Uri
            Get
                Return mUrl
            End Get
            Set(ByVal value As Uri)
                Navigate(value)
            End Set
        End Property

        Public Property DocumentText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Load(New Uri("about:blank"), value)
            End Set
        End Property

        ''' <summary>Nothing until a page has loaded, as with the real control.</summary>
        Public ReadOnly Property Document As HtmlDocument
            Get
                If mState <> WebBrowserReadyState.Complete Then Return Nothing
                Return New HtmlDocument(Me)
            End Get
        End Property

        Public Sub Navigate(ByVal urlString As String)
            Dim u As Uri = Nothing
            If Uri.TryCreate(urlString, UriKind.Absolute, u) AndAlso Not u.IsFile Then
                Navigate(u)
            Else
                ' a local path, with backslashes or as a file: URL
                If u IsNot Nothing AndAlso u.IsFile Then urlString = u.LocalPath
                urlString = urlString.Replace("\", "/")
                ' a page that frames another local page (the preview page) shows the framed page, as a browser would
                Dim framed As Match = Regex.Match(File.ReadAllText(urlString), "<i?frame\s[^>]*src=""([^"":]+)""", RegexOptions.IgnoreCase)
                If framed.Success Then urlString = Path.Combine(Path.GetDirectoryName(urlString), framed.Groups(1).Value)
                Load(New Uri("file://" & urlString), File.ReadAllText(urlString))
            End If
        End Sub

        Public Sub Navigate(ByVal url As Uri)
            If url.IsFile Then
                ' "file:///" & "/home/..." (four slashes, as the wizard builds it here) names a local path, not a server
                Navigate(If(url.Host = "", url.LocalPath, "/" & url.Host & Uri.UnescapeDataString(url.AbsolutePath)))
            Else
                ' no browser engine and no network: the address is shown instead of the page
                Load(url, url.ToString)
            End If
        End Sub

        Private Sub Load(ByVal url As Uri, ByVal html As String)
            mUrl = url
            mSource = html
            ' an editor page starts with empty content; any other page shows its HTML
            Text = If(DeclaresScript("GetContent"), "", html)
            mState = WebBrowserReadyState.Complete
            RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(url))
        End Sub

        Friend Function DeclaresScript(ByVal name As String) As Boolean
            Return Regex.IsMatch(mSource, "function\s+" & name & "\s*\(")
        End Function

    End Class

    Public Class HtmlDocument

        Private ReadOnly mBrowser As WebBrowser

        Friend Sub New(ByVal browser As WebBrowser)
            mBrowser = browser
        End Sub

        Public Function InvokeScript(ByVal scriptName As String) As Object
            Return InvokeScript(scriptName, New Object() {})
        End Function

        Public Function InvokeScript(ByVal scriptName As String, ByVal args() As Object) As Object
            If Not mBrowser.DeclaresScript(scriptName) Then Return Nothing
            Select Case scriptName
                Case "GetContent"
                    Return mBrowser.Text
                Case "SetContent"
                    mBrowser.Text = CStr(args(0))
                Case "SetSelectionContent"
                    mBrowser.SelectedText = CStr(args(0))
                Case "ClearUndo"
                    mBrowser.ClearUndo()
            End Select
            Return Nothing
        End Function

        Public Function ExecCommand(ByVal command As String, ByVal showUI As Boolean, ByVal value As Object) As Boolean
            Select Case command
                Case "SelectAll"
                    mBrowser.SelectAll()
                Case "Copy"
                    ' what a browser copies: the text it shows for the selected HTML (nothing when it shows none)
                    Dim text As String = PageText(mBrowser.SelectedText)
                    If text <> "" Then Clipboard.SetText(text)
                Case Else
                    Return False
            End Select
            Return True
        End Function

        ''' <summary>
        ''' The text a browser shows for the HTML: no tags, comments, head, scripts or styles; white space folded,
        ''' entities decoded, and a line break where a line (&lt;br&gt;) or a block (paragraph, heading, list item...) ends.
        ''' </summary>
        Private Shared Function PageText(ByVal html As String) As String
            Dim s As String = Regex.Replace(html, "<!--.*?-->|<(head|script|style|title)\b.*?</\1\s*>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            s = Regex.Replace(s, "\s+", " ")
            s = Regex.Replace(s, "<br\b[^>]*>|</(p|div|h[1-6]|li|dt|dd|tr|table|ul|ol|dl|blockquote|pre|address|center|form)\s*>|<hr\b[^>]*>", vbCrLf, RegexOptions.IgnoreCase)
            s = Net.WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""))
            Return Regex.Replace(s, " *\r\n *", vbCrLf).Trim()
        End Function

        Public ReadOnly Property Images As List(Of HtmlElement)
            Get
                Dim list As New List(Of HtmlElement)
                For Each m As Match In Regex.Matches(mBrowser.Text, "<img\b[^>]*>", RegexOptions.IgnoreCase)
                    list.Add(New HtmlElement(mBrowser, m.Value))
                Next
                Return list
            End Get
        End Property

        Public ReadOnly Property Body As HtmlElement
            Get
                Return New HtmlElement(mBrowser, "<body>")
            End Get
        End Property

    End Class

    Public Class HtmlElement

        Private ReadOnly mBrowser As WebBrowser
        Private ReadOnly mTag As String

        Friend Sub New(ByVal browser As WebBrowser, ByVal tag As String)
            mBrowser = browser
            mTag = tag
        End Sub

        Public Function GetAttribute(ByVal name As String) As String
            Dim m As Match = Regex.Match(mTag, "\b" & name & "\s*=\s*(""([^""]*)""|'([^']*)'|([^\s>]+))", RegexOptions.IgnoreCase)
            If Not m.Success Then Return ""
            Return m.Groups(2).Value & m.Groups(3).Value & m.Groups(4).Value
        End Function

        ''' <summary>The body's inner HTML: between &lt;body&gt; and &lt;/body&gt;, or the whole text when it has none.</summary>
        Public Property InnerHtml As String
            Get
                Dim m As Match = BodyMatch()
                Return If(m.Success, m.Groups(2).Value, mBrowser.Text)
            End Get
            Set(ByVal value As String)
                Dim m As Match = BodyMatch()
                If m.Success Then
                    mBrowser.Text = mBrowser.Text.Substring(0, m.Groups(2).Index) & value & mBrowser.Text.Substring(m.Groups(2).Index + m.Groups(2).Length)
                Else
                    mBrowser.Text = value
                End If
            End Set
        End Property

        Private Function BodyMatch() As Match
            Return Regex.Match(mBrowser.Text, "(<body\b[^>]*>)(.*)</body>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        End Function

    End Class

End Namespace
