/* Stand-in for the highlighting script library's Ruby brush: registers the alias "ruby". */
dp.SyntaxHighlighter.Register('ruby',
  'alias and begin break case class def defined do else elsif end ensure false for if in module next nil not or redo rescue retry return self super then true undef unless until when while yield',
  [['hashComment', 'comment'], ['doubleString', 'string'], ['singleString', 'string']]);
