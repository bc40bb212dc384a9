' Implements a Writer smart content source that inserts a block of source code and renders it with
' the SyntaxHighlighter JavaScript library. CreateContent asks for the code through EditForm and
' seeds the new content from the plugin options; PropertiesPanelEditor, made by CreateEditor,
' edits the same property keys. GetPublishHtml turns the properties into a pre element with an
' escaped body and a colon-separated class string. GenerateEditorHtml wraps that element in a page
' with the core script and one language brush, runs it in a WebBrowser control, and returns the
' resulting body markup for the editing view.
Imports WindowsLive.Writer.Api
Imports System.Text
Imports System.Windows.Forms
Imports System.ComponentModel

''' <summary>
''' Registers the class with Writer as an insertable source labelled "Code" in the sidebar;
''' HasEditableOptions lets the host offer the options dialog that EditOptions opens.
''' </summary>
<WriterPlugin("812469c5-0cb0-4c63-8c15-c81123a09de7", "SyntaxHighlighter", Description:="Insert code.", HasEditableOptions:=True, PublisherUrl:="http://plugins.example/link.php?syntaxhighlighter", ImagePath:="code.ico")> _
<InsertableContentSource("Code", SidebarText:="Code")> _
Public Class SyntaxHighlighter
    Inherits SmartContentSource

    '------------------------------------------------------------------------------------
    '初期化処理
    '------------------------------------------------------------------------------------
    Public Overrides Sub Initialize(ByVal pluginOptions As IProperties)

        '基本処理
        '----------------------------------------------------------------------------------
        MyBase.Initialize(pluginOptions)

        'オプション情報
        '----------------------------------------------------------------------------------
        PluginOption = pluginOptions

    End Sub

    '------------------------------------------------------------------------------------
    '挿入時に呼ばれる処理
    '------------------------------------------------------------------------------------
    Public Overrides Function CreateContent(ByVal dialogOwner As System.Windows.Forms.IWin32Window, ByVal newContent As ISmartContent) As System.Windows.Forms.DialogResult

        '挿入判定
        '----------------------------------------------------------------------------------
        If (newContent Is Nothing) = True Then Return MyBase.CreateContent(dialogOwner, newContent)

        '編集フォームを初期化
        '----------------------------------------------------------------------------------
        Dim dialog As New EditForm
        ' A new block starts with the language saved in the plugin options, or C++ when none is
        ' set, and with no code.
        dialog.Initialize(PluginOption.GetString("lang", SyntaxHighlighterOption.DefaultLanguage), Nothing)

        'フォームを表示
        '----------------------------------------------------------------------------------
        Dim ret As DialogResult = dialog.ShowDialog(dialogOwner)
        ' An empty code box counts as Cancel even if OK was pressed, so nothing is inserted.
        If (String.IsNullOrEmpty(dialog.Code)) = True Then ret = Windows.Forms.DialogResult.Cancel

        If ret = Windows.Forms.DialogResult.OK Then

            'ドキュメントへの保存
            '----------------------------------------------------------------------------------
            newContent.Properties.SetString("code", dialog.Code)
            newContent.Properties.SetString("lang", dialog.Language)
            ' The display flags and the start line are copied from the plugin options when the
            ' block is inserted and are then stored with the block itself.
            newContent.Properties.SetBoolean("nogutter", PluginOption.GetBoolean("nogutter", False))
            newContent.Properties.SetBoolean("nocontrols", PluginOption.GetBoolean("nocontrols", False))
            newContent.Properties.SetBoolean("collapse", PluginOption.GetBoolean("collapse", False))
            newContent.Properties.SetBoolean("firstline", PluginOption.GetBoolean("firstline", False))
            newContent.Properties.SetBoolean("showcolumns", PluginOption.GetBoolean("showcolumns", False))
            newContent.Properties.SetDecimal("linevalue", PluginOption.GetDecimal("linevalue", 1D))

        End If

        'フォームを閉じる
        '----------------------------------------------------------------------------------
        dialog.Dispose()
        ' The host inserts the content only when OK is returned.
        Return ret

    End Function

    '------------------------------------------------------------------------------------
    'プロパティパネルを作成
    '------------------------------------------------------------------------------------
    Public Overrides Function CreateEditor(ByVal editorSite As WindowsLive.Writer.Api.ISmartContentEditorSite) As WindowsLive.Writer.Api.SmartContentEditor

        'プロパティパネル作成
        '----------------------------------------------------------------------------------
        Dim editor As PropertiesPanelEditor = New PropertiesPanelEditor()
        ' Every panel created here reports its edits to this source's ContentEdited handler.
        AddHandler editor.ContentEdited, AddressOf PropertiesPanelEditor_ContentEdited
        Return editor

    End Function

    '------------------------------------------------------------------------------------
    '公開html作成
    '------------------------------------------------------------------------------------
    Public Overrides Function GeneratePublishHtml(ByVal content As WindowsLive.Writer.Api.ISmartContent, ByVal publishingContext As WindowsLive.Writer.Api.IPublishingContext) As String

        '必須チェック
        '----------------------------------------------------------------------------------
        If (content Is Nothing) = True Then Return ""
        If (publishingContext Is Nothing) = True Then Return ""

        Return GetPublishHtml(content, publishingContext)

    End Function

    '------------------------------------------------------------------------------------
    '公開html作成
    '------------------------------------------------------------------------------------
    Private Function GetPublishHtml(ByVal content As WindowsLive.Writer.Api.ISmartContent, ByVal publishingContext As WindowsLive.Writer.Api.IPublishingContext) As String

        ' Builds the class attribute: the alias first, then one ":flag" per option that is on.
        ' Example: lang "C#", nogutter and firstline on, linevalue 5 gives
        ' "c#:nogutter:firstline[5]". A language without an alias leaves the alias empty, for
        ' example ":collapse".
        Dim classBuilder As New StringBuilder

        'クラス
        '----------------------------------------------------------------------------------
        '言語
        classBuilder.Append(SyntaxHighlighterOption.GetLanguageAlias(content.Properties.GetString("lang", SyntaxHighlighterOption.DefaultLanguage)))

        'No Gutter
        If content.Properties.GetBoolean("nogutter", False) = True Then classBuilder.Append(":nogutter")

        'No Controls
        If content.Properties.GetBoolean("nocontrols", False) = True Then classBuilder.Append(":nocontrols")

        'Collapse
        If content.Properties.GetBoolean("collapse", False) = True Then classBuilder.Append(":collapse")

        'First Line
        If content.Properties.GetBoolean("firstline", False) = True Then classBuilder.Append(":firstline[" & content.Properties.GetDecimal("linevalue", 1D) & "]")

        'Show Columns
        If content.Properties.GetBoolean("showcolumns", False) = True Then classBuilder.Append(":showcolumns")

        'pre
        '----------------------------------------------------------------------------------
        Dim code As String = content.Properties.GetString("code", "")
        ' "&" must be escaped first, or the "&" in "&lt;" would become "&amp;lt;". Example:
        ' "a<b&c" becomes "a&lt;b&amp;c".
        code = code.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
        ' The name attribute "code" is what HighlightAll('code') looks for in the editor page.
        Return "<pre name=""code"" class=""" & classBuilder.ToString & """>" & code & "</pre>"

    End Function

    '------------------------------------------------------------------------------------
    'エディタの表示html作成
    '------------------------------------------------------------------------------------
    Public Overloads Overrides Function GenerateEditorHtml(ByVal content As WindowsLive.Writer.Api.ISmartContent, ByVal publishingContext As WindowsLive.Writer.Api.IPublishingContext) As String

        '必須チェック
        '----------------------------------------------------------------------------------
        If (content Is Nothing) = True Then Return ""
        If (publishingContext Is Nothing) = True Then Return ""

        ' Builds a complete page: a head holding the core script and at most one brush, then a
        ' body with the pre element and a call that highlights it.
        Dim builder As New StringBuilder

        Dim lang As String

        'html
        '----------------------------------------------------------------------------------
        builder.Append("<head>")

        'javascript
        '----------------------------------------------------------------------------------
        builder.Append("<script type=""text/javascript"">")

        builder.Append(My.Resources.shCore)

        'javascriptの言語設定
        lang = content.Properties.GetString("lang", SyntaxHighlighterOption.DefaultLanguage)
        ' Matches the stored caption exactly and by case; any other value adds no brush and leaves
        ' only the core script. These cases must stay in step with GetLanguageCaptions.
        Select Case lang
            Case "C++"
                builder.Append(My.Resources.shBrushCpp)
            Case "C#"
                builder.Append(My.Resources.shBrushCSharp)
            Case "CSS"
                builder.Append(My.Resources.shBrushCss)
            Case "Delphi"
                builder.Append(My.Resources.shBrushDelphi)
            Case "Java"
                builder.Append(My.Resources.shBrushJava)
            Case "JavaScript"
                builder.Append(My.Resources.shBrushJScript)
            Case "PHP"
                builder.Append(My.Resources.shBrushPhp)
            Case "Python"
                builder.Append(My.Resources.shBrushPython)
            Case "Ruby"
                builder.Append(My.Resources.shBrushRuby)
            Case "Sql"
                builder.Append(My.Resources.shBrushSql)
            Case "VB"
                builder.Append(My.Resources.shBrushVb)
            Case "XML/HTML"
                builder.Append(My.Resources.shBrushXml)
        End Select

        builder.Append("</script>")

        builder.Append("</head>")

        builder.Append("<BODY>")

        'pre
        builder.Append(GetPublishHtml(content, publishingContext))

        builder.Append("<SCRIPT type=""text/javascript"">")
        ' Placed after the pre element, because an inline script runs when it is reached while the
        ' page is written.
        builder.Append("dp.SyntaxHighlighter.HighlightAll('code');")
        builder.Append("</SCRIPT>")

        'end
        builder.Append("</BODY>")

        'ブラウザに読み込ませる
        Dim html As String = Nothing
        ' Any failure while loading the page leaves html as Nothing, which makes the extraction
        ' below throw and fall back to the base editor HTML.
        Try
            If (Browser Is Nothing) Then
                ' Created on first use and kept in the Browser field for later calls; script error
                ' dialogs are suppressed.
                Browser = New WebBrowser
                Browser.ScriptErrorsSuppressed = True
            End If

            ' Document is Nothing until the control has loaded something, so an empty page is
            ' assigned first to give OpenNew a document.
            If (Browser.Document Is Nothing) = True Then Browser.DocumentText = ""
            Browser.Document.OpenNew(False)
            ' Writing the page runs its scripts, so the body read back holds whatever markup those
            ' scripts produced.
            Browser.Document.Write(builder.ToString)
            html = Browser.Document.Body.OuterHtml

        Catch ex As Exception
        End Try

        'プレビューに表示するHTML作成
        Dim bodyIndex As Integer
        Dim ret As String
        Try
            bodyIndex = html.IndexOf("<BODY>")
            ' Takes the text after the first "<BODY>", with a length equal to the position of the
            ' last "<SCRIPT" minus eight. If html is Nothing or a position is out of range, the
            ' Catch uses the base class HTML instead.
            ret = html.Substring(bodyIndex + "<BODY>".Length, html.LastIndexOf("<SCRIPT") - "<SCRIPT".Length - 1)
        Catch ex As Exception
            ret = MyBase.GenerateEditorHtml(content, publishingContext)
        End Try
        Return ret

    End Function

    '------------------------------------------------------------------------------------
    '編集欄の情報更新処理
    '------------------------------------------------------------------------------------
    Private Sub PropertiesPanelEditor_ContentEdited(ByVal sender As System.Object, ByVal e As System.EventArgs)

        '編集欄の表示を更新
        '----------------------------------------------------------------------------------
        Try
            ' Runs for each ContentEdited raised by a panel; any exception is swallowed here and
            ' does not reach the panel.
            GeneratePublishHtml(CurrentContent, CurrentPublishingContext)
        Catch ex As Exception

        End Try

    End Sub

    '------------------------------------------------------------------------------------
    'オプション画面を表示して設定を変更
    '------------------------------------------------------------------------------------
    Public Overrides Sub EditOptions(ByVal dialogOwner As System.Windows.Forms.IWin32Window)

        'オプション画面を表示
        '----------------------------------------------------------------------------------
        Dim [option] As New OptionForm
        ' The form receives the base class's Options store; the dialog result is not checked, and
        ' the form is disposed after it closes.
        [option].Initialize(Options)
        [option].ShowDialog(dialogOwner)
        [option].Dispose()

    End Sub

    '------------------------------------------------------------------------------------
    'メンバー変数
    '------------------------------------------------------------------------------------
    Private CurrentContent As ISmartContent    '挿入したコンテンツ
    Private CurrentPublishingContext As IPublishingContext 'ブログ情報
    ''' <summary>
    ''' Set in Initialize and read in CreateContent for the language and flag defaults.
    ''' </summary>
    Private PluginOption As IProperties 'オプション情報
    ''' <summary>
    ''' Reused across GenerateEditorHtml calls instead of creating a new control each time.
    ''' </summary>
    Private Browser As WebBrowser 'javascriptを解釈するWebBrowser
End Class
