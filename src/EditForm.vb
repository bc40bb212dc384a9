#Region " Imports Statements "
Imports System.Windows.Forms
#End Region

Public Class EditForm

#Region " Read Only Properties "
    ''' <summary>
    ''' The caption selected in the language list.
    ''' </summary>
    Public ReadOnly Property Language() As String
        Get
            Language = CStr(ListLanguage.SelectedItem)
        End Get
    End Property

    Public ReadOnly Property Code() As String
        Get
            Code = TextCode.Text
        End Get
    End Property
#End Region

#Region " Initialize Method "
    ''' <summary>
    ''' Nothing or an unknown language selects the first caption; Nothing code leaves the box empty.
    ''' </summary>
    Public Sub Initialize(ByVal language As String, ByVal code As String)
        SyntaxHighlighterOption.SetDropDownList(ListLanguage, language)
        TextCode.Text = code
    End Sub
#End Region

End Class
