'------------------------------------------------------------------------------------
'Stand-in for the blog editor's plug-in API (WindowsLive.Writer.Api): the members that
'the plug-in calls, and the host's side that the host hands to it.
'------------------------------------------------------------------------------------
Namespace Global.WindowsLive.Writer.Api

    <AttributeUsage(AttributeTargets.Class)> _
    Public NotInheritable Class WriterPluginAttribute
        Inherits Attribute

        Public Sub New(ByVal id As String, ByVal name As String)
            Me.Id = id
            Me.Name = name
        End Sub

        Public ReadOnly Property Id As String
        Public ReadOnly Property Name As String
        Public Property Description As String
        Public Property HasEditableOptions As Boolean
        Public Property PublisherUrl As String
        Public Property ImagePath As String
    End Class

    <AttributeUsage(AttributeTargets.Class)> _
    Public NotInheritable Class InsertableContentSourceAttribute
        Inherits Attribute

        Public Sub New(ByVal menuText As String)
            Me.MenuText = menuText
        End Sub

        Public ReadOnly Property MenuText As String
        Public Property SidebarText As String
    End Class

    Public Interface IProperties
        Function GetString(ByVal key As String, ByVal defaultValue As String) As String
        Sub SetString(ByVal key As String, ByVal value As String)
        Function GetBoolean(ByVal key As String, ByVal defaultValue As Boolean) As Boolean
        Sub SetBoolean(ByVal key As String, ByVal value As Boolean)
        Function GetDecimal(ByVal key As String, ByVal defaultValue As Decimal) As Decimal
        Sub SetDecimal(ByVal key As String, ByVal value As Decimal)
    End Interface

    Public Interface ISmartContent
        ReadOnly Property Properties As IProperties
    End Interface

    Public Interface IPublishingContext
    End Interface

    Public Interface ISmartContentEditorSite
    End Interface

    Public MustInherit Class SmartContentSource

        Public Overridable Sub Initialize(ByVal pluginOptions As IProperties)
            Options = pluginOptions
        End Sub

        Protected Property Options As IProperties

        ''' <summary>
        ''' Stores nothing: a plug-in that inserts content overrides it.
        ''' </summary>
        Public Overridable Function CreateContent(ByVal dialogOwner As IWin32Window, ByVal newContent As ISmartContent) As DialogResult
            Return DialogResult.Cancel
        End Function

        Public MustOverride Function CreateEditor(ByVal editorSite As ISmartContentEditorSite) As SmartContentEditor

        Public MustOverride Function GeneratePublishHtml(ByVal content As ISmartContent, ByVal publishingContext As IPublishingContext) As String

        ''' <summary>
        ''' The editor shows the published HTML unless the plug-in gives its own.
        ''' </summary>
        Public Overridable Function GenerateEditorHtml(ByVal content As ISmartContent, ByVal publishingContext As IPublishingContext) As String
            Return GeneratePublishHtml(content, publishingContext)
        End Function

        Public Overridable Sub EditOptions(ByVal dialogOwner As IWin32Window)
        End Sub

    End Class

    Public Class SmartContentEditor
        Inherits UserControl

        Private Content As ISmartContent

        Public Event SelectedContentChanged As EventHandler
        Public Event ContentEdited As EventHandler

        Public Property SelectedContent As ISmartContent
            Get
                Return Content
            End Get
            Set(ByVal value As ISmartContent)
                Content = value
                RaiseEvent SelectedContentChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Sub OnContentEdited()
            RaiseEvent ContentEdited(Me, EventArgs.Empty)
        End Sub

    End Class

    '------------------------------------------------------------------------------------
    'The host's side
    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' A property bag kept in memory; a getter gives its default for a key never set.
    ''' </summary>
    Public Class PropertyBag
        Implements IProperties

        Private ReadOnly Values As New Dictionary(Of String, Object)

        Private Function GetValue(ByVal key As String, ByVal defaultValue As Object) As Object
            Dim value As Object = Nothing
            If Values.TryGetValue(key, value) Then Return value
            Return defaultValue
        End Function

        Public Function GetString(ByVal key As String, ByVal defaultValue As String) As String Implements IProperties.GetString
            Return CStr(GetValue(key, defaultValue))
        End Function

        Public Sub SetString(ByVal key As String, ByVal value As String) Implements IProperties.SetString
            Values(key) = value
        End Sub

        Public Function GetBoolean(ByVal key As String, ByVal defaultValue As Boolean) As Boolean Implements IProperties.GetBoolean
            Return CBool(GetValue(key, defaultValue))
        End Function

        Public Sub SetBoolean(ByVal key As String, ByVal value As Boolean) Implements IProperties.SetBoolean
            Values(key) = value
        End Sub

        Public Function GetDecimal(ByVal key As String, ByVal defaultValue As Decimal) As Decimal Implements IProperties.GetDecimal
            Return CDec(GetValue(key, defaultValue))
        End Function

        Public Sub SetDecimal(ByVal key As String, ByVal value As Decimal) Implements IProperties.SetDecimal
            Values(key) = value
        End Sub
    End Class

    ''' <summary>
    ''' A snippet in the post, with a property bag of its own.
    ''' </summary>
    Public Class SmartContent
        Implements ISmartContent

        Public ReadOnly Property Properties As IProperties = New PropertyBag Implements ISmartContent.Properties
    End Class

    Public Class PublishingContext
        Implements IPublishingContext
    End Class

End Namespace
