<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'------------------------------------------------------------------------------------
'What the tests do in the host's place: start the plug-in and drive its modal dialogs
'------------------------------------------------------------------------------------
Friend Module Host

    Public Function StartPlugin(ByVal pluginOptions As IProperties) As SyntaxHighlighter
        Dim plugin As New SyntaxHighlighter
        plugin.Initialize(pluginOptions)
        Return plugin
    End Function

    ''' <summary>
    ''' Runs action on the open dialog of type T once its modal loop is idle.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(form) form.Visible)
                      If dialog Is Nothing Then Return
                      RemoveHandler Application.Idle, handler
                      action(dialog)
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

End Module
