/* Stand-in for the highlighting script library's XML/HTML brush: registers the alias "xml". */
dp.SyntaxHighlighter.Register('xml', '',
  [[/<!--[\s\S]*?-->/g, 'comment'], [/<!\[CDATA\[[\s\S]*?\]\]>/g, 'comment'], [/<[\/?!]?[\w:.-]+|[\/?]?>/g, 'tag'], [/[\w:.-]+(?=\s*=\s*["'])/g, 'attribute'], [/"[^"]*"|'[^']*'/g, 'string']]);
