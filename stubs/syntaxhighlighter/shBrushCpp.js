/* Stand-in for the highlighting script library's C++ brush: registers the alias "c". */
dp.SyntaxHighlighter.Register('c',
  'auto bool break case catch char class const continue default delete do double else enum extern false float for friend goto if inline int long namespace new operator private protected public return short signed sizeof static struct switch template this throw true try typedef typename union unsigned using virtual void volatile while',
  [['lineComment', 'comment'], ['blockComment', 'comment'], ['doubleString', 'string'], ['singleString', 'string'], [/^\s*#.*$/gm, 'keyword']]);
