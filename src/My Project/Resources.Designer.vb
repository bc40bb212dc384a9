Namespace My.Resources

    '------------------------------------------------------------------------------------
    'The strings of My Project/Resources.resx: the highlighting scripts of the editor preview
    '------------------------------------------------------------------------------------
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Cyvelio.WriterPlugin.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property shCore() As String
            Get
                Return ResourceManager.GetString("shCore")
            End Get
        End Property

        Friend ReadOnly Property shBrushCpp() As String
            Get
                Return ResourceManager.GetString("shBrushCpp")
            End Get
        End Property

        Friend ReadOnly Property shBrushCSharp() As String
            Get
                Return ResourceManager.GetString("shBrushCSharp")
            End Get
        End Property

        Friend ReadOnly Property shBrushCss() As String
            Get
                Return ResourceManager.GetString("shBrushCss")
            End Get
        End Property

        Friend ReadOnly Property shBrushDelphi() As String
            Get
                Return ResourceManager.GetString("shBrushDelphi")
            End Get
        End Property

        Friend ReadOnly Property shBrushJava() As String
            Get
                Return ResourceManager.GetString("shBrushJava")
            End Get
        End Property

        Friend ReadOnly Property shBrushJScript() As String
            Get
                Return ResourceManager.GetString("shBrushJScript")
            End Get
        End Property

        Friend ReadOnly Property shBrushPhp() As String
            Get
                Return ResourceManager.GetString("shBrushPhp")
            End Get
        End Property

        Friend ReadOnly Property shBrushPython() As String
            Get
                Return ResourceManager.GetString("shBrushPython")
            End Get
        End Property

        Friend ReadOnly Property shBrushRuby() As String
            Get
                Return ResourceManager.GetString("shBrushRuby")
            End Get
        End Property

        Friend ReadOnly Property shBrushSql() As String
            Get
                Return ResourceManager.GetString("shBrushSql")
            End Get
        End Property

        Friend ReadOnly Property shBrushVb() As String
            Get
                Return ResourceManager.GetString("shBrushVb")
            End Get
        End Property

        Friend ReadOnly Property shBrushXml() As String
            Get
                Return ResourceManager.GetString("shBrushXml")
            End Get
        End Property

    End Module

End Namespace
