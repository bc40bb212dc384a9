/* Stand-in for the highlighting script library's Python brush: registers the alias "py". */
dp.SyntaxHighlighter.Register('py',
  'and as assert break class continue def del elif else except False finally for from global if import in is lambda None nonlocal not or pass raise return True try while with yield',
  [['hashComment', 'comment'], [/"""[\s\S]*?"""|'''[\s\S]*?'''/g, 'string'], ['doubleString', 'string'], ['singleString', 'string']]);
