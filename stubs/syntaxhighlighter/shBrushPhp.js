/* Stand-in for the highlighting script library's PHP brush: registers the alias "php". */
dp.SyntaxHighlighter.Register('php',
  'abstract and array as break case catch class const continue default do echo else elseif empty extends false final for foreach function global if implements include isset list new null or print private protected public require return static switch this throw true try unset use var while',
  [['lineComment', 'comment'], ['blockComment', 'comment'], ['hashComment', 'comment'], ['doubleString', 'string'], ['singleString', 'string']]);
