''' <summary>
''' Holds the shared language list, its class aliases and the default language that both the content
''' source and its panel use; the private constructor prevents instances.
''' </summary>
Public NotInheritable Class SyntaxHighlighterOption

    Public Shared ReadOnly Property DefaultLanguage() As String
        Get
            Return "C++"
        End Get
    End Property

    Public Shared Function GetLanguageCaptions() As String()
        Return New String() {"C++", "C#", "CSS", "Delphi", "Java", "JavaScript", "PHP", "Python", "Ruby", "Sql", "VB", "XML/HTML"}
    End Function

    Public Shared Function GetLanguageAlias(ByVal name As String) As String

        ' The aliases line up by index with GetLanguageCaptions: "JavaScript" at index 5 gives
        ' "js". Matching is exact and case-sensitive, and an unknown name gives "".
        Dim aliases() As String = New String() {"c", "c#", "css", "delphi", "java", "js", "php", "py", "ruby", "sql", "vb", "xml"}
        Dim index As Integer = Array.IndexOf(Of String)(GetLanguageCaptions, name)
        If index >= 0 Then
            Return aliases(index)
        Else
            Return ""
        End If
    End Function

    Public Shared Sub SetDropDownList(ByVal dropDownList As ComboBox, ByVal selectedItem As String)
        'コンボが無ければダミーのコンボで作成
        If (dropDownList Is Nothing) = True Then
            ' A Nothing list is replaced by a throwaway box, so the call still completes.
            dropDownList = New ComboBox
        End If

        dropDownList.Items.Clear()
        dropDownList.Items.AddRange(GetLanguageCaptions)

        Dim index As Integer = Array.IndexOf(Of String)(GetLanguageCaptions, selectedItem)
        ' Nothing or a caption not in the list selects index 0, C++; "Perl" gives index -1 and so
        ' C++.
        If selectedItem Is Nothing OrElse index < 0 Then
            dropDownList.SelectedIndex = 0
        Else
            dropDownList.SelectedIndex = index
        End If
    End Sub

    Private Sub New()
    End Sub

End Class
