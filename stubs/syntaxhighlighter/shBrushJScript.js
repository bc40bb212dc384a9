/* Stand-in for the highlighting script library's JavaScript brush: registers the alias "js". */
dp.SyntaxHighlighter.Register('js',
  'break case catch class const continue default delete do else false finally for function if in instanceof let new null return super switch this throw true try typeof var void while with',
  [['lineComment', 'comment'], ['blockComment', 'comment'], ['doubleString', 'string'], ['singleString', 'string']]);
