/* Stand-in for the highlighting script library's Delphi brush: registers the alias "delphi". */
dp.SyntaxHighlighter.Register('delphi',
  'and array begin case class const constructor destructor div do downto else end except file finally for function goto if implementation in inherited interface is mod nil not object of or private procedure program property protected public published record repeat set shl shr string then to try type unit until uses var while with xor',
  [['lineComment', 'comment'], [/\{[\s\S]*?\}/g, 'comment'], [/\(\*[\s\S]*?\*\)/g, 'comment'], [/'(?:[^'\n]|'')*'/g, 'string']], true);
