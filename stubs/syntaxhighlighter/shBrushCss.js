/* Stand-in for the highlighting script library's CSS brush: registers the alias "css". */
dp.SyntaxHighlighter.Register('css',
  'background border bottom color display float font height left margin padding position right text-align top width important',
  [['blockComment', 'comment'], ['doubleString', 'string'], ['singleString', 'string']], true);
