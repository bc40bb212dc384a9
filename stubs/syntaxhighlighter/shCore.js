/* Stand-in for the highlighting script library's core, which the editor preview embeds.
   dp.SyntaxHighlighter.HighlightAll(name) puts numbered, highlighted lines in the place of each
   element named name whose class is "alias:options", using the brushes loaded after this file. */
var dp = { SyntaxHighlighter: { Brushes: {} } };

(function (sh) {
  var style = '<style>.dp-highlighter{font:12px Consolas,"Courier New",monospace;border:1px solid #ccc;margin:4px 0}' +
    '.dp-highlighter .bar{background:#eee;padding:2px 6px;font-size:11px}.dp-highlighter .line{white-space:pre}' +
    '.dp-highlighter .gutter{display:inline-block;width:3em;margin-right:6px;padding-right:4px;text-align:right;color:#999;border-right:2px solid #6ce26c}' +
    '.dp-highlighter .keyword{color:#069;font-weight:bold}.dp-highlighter .comment{color:#008200}.dp-highlighter .string{color:#00f}' +
    '.dp-highlighter .tag{color:#069}.dp-highlighter .attribute{color:#f00}.dp-highlighter .columns{color:#999}' +
    '.dp-highlighter .plain,.dp-highlighter.plain .code{display:none}.dp-highlighter.plain .plain{display:block}</style>';

  // Patterns that several brushes share, named in their rules; every pattern has the g flag.
  sh.Patterns = {
    lineComment: /\/\/.*$/gm,
    blockComment: /\/\*[\s\S]*?\*\//g,
    hashComment: /#.*$/gm,
    doubleString: /"(?:\\.|[^"\\\n])*"/g,
    singleString: /'(?:\\.|[^'\\\n])*'/g
  };

  // A brush registers its alias with its keywords (separated by spaces) and [pattern, class] rules.
  sh.Register = function (alias, keywords, rules, ignoreCase) {
    var list = [];
    for (var i = 0; i < rules.length; i++) list.push([sh.Patterns[rules[i][0]] || rules[i][0], rules[i][1]]);
    if (keywords) list.push([new RegExp('\\b(?:' + keywords.split(' ').join('|') + ')\\b', ignoreCase ? 'gi' : 'g'), 'keyword']);
    sh.Brushes[alias] = list;
  };

  function escape(text) {
    return text.replace(/&/g, '&amp;').replace(/</g, '&lt;').replace(/>/g, '&gt;');
  }

  // Splits the code into [text, class] pieces: the earliest match wins, and on a tie the first rule.
  function pieces(code, rules) {
    var found = [], out = [], pos = 0, i, m;
    for (i = 0; i < rules.length; i++) {
      var re = rules[i][0];
      re.lastIndex = 0;
      while ((m = re.exec(code)) !== null) {
        if (!m[0].length) { re.lastIndex++; continue; }
        found.push({ at: m.index, end: m.index + m[0].length, css: rules[i][1], rule: i });
      }
    }
    found.sort(function (a, b) { return a.at - b.at || a.rule - b.rule; });
    for (i = 0; i < found.length; i++) {
      if (found[i].at < pos) continue;
      out.push([code.substring(pos, found[i].at), null], [code.substring(found[i].at, found[i].end), found[i].css]);
      pos = found[i].end;
    }
    out.push([code.substring(pos), null]);
    return out;
  }

  // Cuts the pieces at line ends, so that a comment over several lines is marked on each.
  function lines(parts) {
    var rows = [''];
    for (var i = 0; i < parts.length; i++) {
      var bits = parts[i][0].split('\n');
      for (var j = 0; j < bits.length; j++) {
        if (j) rows.push('');
        if (bits[j]) rows[rows.length - 1] += parts[i][1] ? '<span class="' + parts[i][1] + '">' + escape(bits[j]) + '</span>' : escape(bits[j]);
      }
    }
    return rows;
  }

  // "c#:nogutter:firstline[10]" gives { alias: 'c#', nogutter: true, first: 10 }.
  function options(cls) {
    var parts = cls.split(':'), o = { alias: parts[0], first: 1 };
    for (var i = 1; i < parts.length; i++) {
      var m = /^firstline\[(\d+)\]$/.exec(parts[i]);
      if (m) o.first = parseInt(m[1], 10); else o[parts[i]] = true;
    }
    return o;
  }

  function row(o, number, text) {
    return '<div class="line">' + (o.nogutter ? '' : '<span class="gutter">' + number + '</span>') + (text || ' ') + '</div>';
  }

  function highlight(el, o) {
    var code = (el.textContent || el.innerText || '').replace(/\r\n?/g, '\n');
    var rows = lines(pieces(code, sh.Brushes[o.alias])), body = '', i;
    if (o.showcolumns) {
      var width = 0, ruler = '', plain = code.split('\n');
      for (i = 0; i < plain.length; i++) width = Math.max(width, plain[i].length);
      for (i = 10; ruler.length < width; i += 10) ruler += '....+....'.substring(0, 10 - String(i).length) + i;
      body += row(o, '', '<span class="columns">' + ruler + '</span>');
    }
    for (i = 0; i < rows.length; i++) body += row(o, o.first + i, rows[i]);
    var html = '<div class="dp-highlighter"' + (o.collapse ? ' style="display:none"' : '') + '>' +
      (o.nocontrols ? '' : '<div class="bar"><a href="#" onclick="var d=this.parentNode.parentNode;' +
        'd.className=d.className==\'dp-highlighter\'?\'dp-highlighter plain\':\'dp-highlighter\';return false">view plain</a></div>') +
      '<div class="code">' + body + '</div><pre class="plain">' + escape(code) + '</pre></div>';
    if (o.collapse) html = '<a href="#" onclick="this.style.display=\'none\';this.nextSibling.style.display=\'\';return false">+ expand source</a>' + html;
    var box = document.createElement('div');
    box.innerHTML = style + html;
    el.parentNode.replaceChild(box, el);
  }

  sh.HighlightAll = function (name) {
    var all = document.getElementsByTagName('*'), found = [], i;
    for (i = 0; i < all.length; i++) if (all[i].getAttribute('name') === name) found.push(all[i]);
    for (i = 0; i < found.length; i++) {
      var o = options(found[i].className);
      if (sh.Brushes[o.alias]) highlight(found[i], o);
    }
  };
})(dp.SyntaxHighlighter);
