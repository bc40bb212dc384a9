/* Stand-in for the highlighting script library's C# brush: registers the alias "c#". */
dp.SyntaxHighlighter.Register('c#',
  'abstract as base bool break byte case catch char checked class const continue decimal default delegate do double else enum event explicit extern false finally fixed float for foreach get goto if implicit in int interface internal is lock long namespace new null object operator out override params private protected public readonly ref return sbyte sealed set short sizeof static string struct switch this throw true try typeof uint ulong unchecked unsafe ushort using var virtual void volatile while',
  [['lineComment', 'comment'], ['blockComment', 'comment'], [/@"(?:[^"]|"")*"/g, 'string'], ['doubleString', 'string'], ['singleString', 'string']]);
