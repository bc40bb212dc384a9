'------------------------------------------------------------------------------------
'Stand-in for the blog editor: it loads the plug-in and does the host's part, no more.
'A post is a list of snippets; nothing is saved.
'------------------------------------------------------------------------------------
Imports System.IO
Imports System.Reflection
Imports WindowsLive.Writer.Api

Public Module Program
    <STAThread()> _
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New HostForm)
    End Sub
End Module

Public Class HostForm
    Inherits Form
    Implements ISmartContentEditorSite

    Private Plugin As SmartContentSource
    Private ReadOnly PluginOptions As New PropertyBag
    Private ReadOnly Context As New PublishingContext
    Private ReadOnly Post As New List(Of SmartContent)
    Private Editor As SmartContentEditor
    Private ReadOnly ListSnippets As New ListBox With {.Dock = DockStyle.Left, .Width = 140}
    Private ReadOnly TextPreview As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both}
    Private ReadOnly TextPublish As New TextBox With {.Dock = DockStyle.Bottom, .Height = 120, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both}
    Private ReadOnly SidePanel As New Panel With {.Dock = DockStyle.Right, .Width = 180}
    Private ReadOnly ButtonInsert As New Button With {.AutoSize = True}
    Private ReadOnly ButtonOptions As New Button With {.AutoSize = True, .Text = "Options"}
    Private ReadOnly ButtonPublish As New Button With {.AutoSize = True, .Text = "Publish"}

    Public Sub New()
        'The plug-in class is the one that carries the WriterPlugin attribute
        Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CyvelioWriterPlugin.dll")
        For Each pluginType As Type In Assembly.LoadFrom(file).GetTypes()
            Dim about As WriterPluginAttribute = CType(Attribute.GetCustomAttribute(pluginType, GetType(WriterPluginAttribute)), WriterPluginAttribute)
            If about Is Nothing Then Continue For
            Dim insertable As InsertableContentSourceAttribute = CType(Attribute.GetCustomAttribute(pluginType, GetType(InsertableContentSourceAttribute)), InsertableContentSourceAttribute)
            Plugin = CType(Activator.CreateInstance(pluginType), SmartContentSource)
            Plugin.Initialize(PluginOptions)
            Text = about.Name
            ButtonOptions.Enabled = about.HasEditableOptions
            ButtonInsert.Text = insertable.MenuText
            Exit For
        Next

        Dim toolBar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        toolBar.Controls.AddRange(New Control() {ButtonInsert, ButtonOptions, ButtonPublish})
        Controls.AddRange(New Control() {TextPreview, SidePanel, ListSnippets, TextPublish, toolBar})
        ClientSize = New Drawing.Size(760, 480)

        AddHandler ButtonInsert.Click, AddressOf Insert
        AddHandler ButtonOptions.Click, Sub() Plugin.EditOptions(Me)
        AddHandler ButtonPublish.Click, AddressOf Publish
        AddHandler ListSnippets.SelectedIndexChanged, AddressOf ShowSnippet
    End Sub

    Private Sub Insert(ByVal sender As Object, ByVal e As EventArgs)
        Dim snippet As New SmartContent
        If Plugin.CreateContent(Me, snippet) <> DialogResult.OK Then Return
        Post.Add(snippet)
        ListSnippets.Items.Add("Snippet " & Post.Count)
        ListSnippets.SelectedIndex = Post.Count - 1
    End Sub

    '------------------------------------------------------------------------------------
    'The side panel is made once, and given the snippet before it is shown
    '------------------------------------------------------------------------------------
    Private Sub ShowSnippet(ByVal sender As Object, ByVal e As EventArgs)
        If Editor Is Nothing Then
            Editor = Plugin.CreateEditor(Me)
            Editor.Dock = DockStyle.Fill
            AddHandler Editor.ContentEdited, AddressOf ShowPreview
        End If
        Editor.SelectedContent = Post(ListSnippets.SelectedIndex)
        If Editor.Parent Is Nothing Then SidePanel.Controls.Add(Editor)
        ShowPreview(sender, e)
    End Sub

    Private Sub ShowPreview(ByVal sender As Object, ByVal e As EventArgs)
        If ListSnippets.SelectedIndex < 0 Then Return
        ' The editor HTML is shown as raw text in a read-only box. Windows Live Writer itself
        ' renders it in its editing surface.
        TextPreview.Text = Plugin.GenerateEditorHtml(Post(ListSnippets.SelectedIndex), Context)
    End Sub

    Private Sub Publish(ByVal sender As Object, ByVal e As EventArgs)
        ' Publishing only joins each snippet's publish HTML with line breaks into a text box.
        ' Windows Live Writer sends the post to a blog instead.
        TextPublish.Text = String.Join(Environment.NewLine, Post.Select(Function(snippet) Plugin.GeneratePublishHtml(snippet, Context)))
    End Sub

End Class
