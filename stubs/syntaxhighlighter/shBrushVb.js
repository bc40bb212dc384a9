/* Stand-in for the highlighting script library's Visual Basic brush: registers the alias "vb". */
dp.SyntaxHighlighter.Register('vb',
  'AddHandler AndAlso And As Boolean ByRef ByVal Case Catch Class Const Dim Do Each Else ElseIf End Enum Event Exit False Finally For Function Get Handles If Implements Imports In Inherits Integer Interface Is IsNot Loop Me Module MyBase New Next Not Nothing Of OrElse Or Overrides Private Property Protected Public ReadOnly Return Select Set Shared String Sub Then Throw To True Try Using While With',
  [[/'.*$/gm, 'comment'], [/"(?:[^"\n]|"")*"/g, 'string']], true);
