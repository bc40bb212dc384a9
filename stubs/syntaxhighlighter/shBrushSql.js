/* Stand-in for the highlighting script library's SQL brush: registers the alias "sql". */
dp.SyntaxHighlighter.Register('sql',
  'add all alter and as asc between by case create delete desc distinct drop else end exists from group having in index inner insert into is join key left like not null on or order outer primary select set table then union update values view when where',
  [[/--.*$/gm, 'comment'], ['blockComment', 'comment'], [/'(?:[^'\n]|'')*'/g, 'string']], true);
