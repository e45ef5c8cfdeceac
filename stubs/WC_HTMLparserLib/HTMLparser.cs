// Stand-in for WC_HTMLparserLib (outside library, not available): a forward-only HTML tag reader.
// ParseNextTag returns each tag in turn with its lower-cased name and attributes; after the last
// tag it returns a chunk whose sTag is "".
using System.Collections;
using System.IO;
using System.Text.RegularExpressions;

namespace WC_HTMLParser
{
    /// <summary>One parsed tag.</summary>
    public class HTMLchunk
    {
        /// <summary>The tag's name, lower case ("uc:banner", "meta"); "" after the end of the text.</summary>
        public string sTag = "";
        /// <summary>Attribute values by lower-case attribute name.</summary>
        public Hashtable oParams = new Hashtable();
        public bool bClosure;
        public bool bEndClosure;
        public string oHTML = "";
    }

    /// <summary>Tags that the parser is told of beyond plain HTML (kept; every tag is read either way).</summary>
    public class HTMLentities
    {
        public Hashtable Tags { get; } = new Hashtable();
        public void AddTag(string tag, string value) { Tags[tag.ToLowerInvariant()] = value; }
    }

    public class HTMLparser
    {
        private static readonly Regex TagRx = new Regex(@"<(/?)([A-Za-z][\w:.\-]*)((?:\s+[^\s=/>]+(?:\s*=\s*(?:""[^""]*""|'[^']*'|[^\s>]+))?)*)\s*(/?)>", RegexOptions.Compiled);
        private static readonly Regex AttrRx = new Regex(@"([^\s=/>]+)(?:\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>]+)))?", RegexOptions.Compiled);
        private string _html = ""; private int _pos;

        public HTMLentities oHE { get; } = new HTMLentities();

        public void Init(string html) { _html = html ?? ""; _pos = 0; }
        public void LoadFromFile(string fileName) => Init(File.ReadAllText(fileName));

        public HTMLchunk ParseNextTag()
        {
            var chunk = new HTMLchunk();
            while (_pos < _html.Length)
            {
                int lt = _html.IndexOf('<', _pos);
                if (lt < 0) break;
                if (string.CompareOrdinal(_html, lt, "<!--", 0, 4) == 0)
                {
                    int end = _html.IndexOf("-->", lt + 4, System.StringComparison.Ordinal);
                    _pos = end < 0 ? _html.Length : end + 3; continue;
                }
                var m = TagRx.Match(_html, lt);
                if (!m.Success || m.Index != lt) { _pos = lt + 1; continue; }
                _pos = m.Index + m.Length;
                chunk.sTag = m.Groups[2].Value.ToLowerInvariant();
                chunk.bClosure = m.Groups[1].Value == "/";
                chunk.bEndClosure = m.Groups[4].Value == "/";
                chunk.oHTML = m.Value;
                foreach (Match a in AttrRx.Matches(m.Groups[3].Value))
                {
                    string v = a.Groups[2].Success ? a.Groups[2].Value : a.Groups[3].Success ? a.Groups[3].Value : a.Groups[4].Value;
                    chunk.oParams[a.Groups[1].Value.ToLowerInvariant()] = v;
                }
                return chunk;
            }
            _pos = _html.Length;
            return chunk;
        }
    }
}
