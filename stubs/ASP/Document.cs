// Stand-in for ASP.dll (outside library, not available): reads ASP.NET markup into its run of tags —
// text, opening (also self-closing), closing, comment and directive tags — in document order.
using System.Collections.Generic;
using System.Text.RegularExpressions;

namespace ASP
{
    public enum TagType { TEXT = 0, OPEN, CLOSE, COMMENT, DIRECTIVE }

    public class Attribute
    {
        public Attribute(string key, string value) { Key = key; Value = value; }
        public string Key { get; }
        public string Value { get; }
    }

    public class Tag
    {
        public Tag(TagType type, string name, string value) { TagType = type; Name = name; Value = value; }
        public TagType TagType { get; }
        /// <summary>The tag's name as written ("uc1:Header", "div"); "" for text.</summary>
        public string Name { get; }
        /// <summary>The markup of the tag as written, or the text itself.</summary>
        public string Value { get; }
        public List<Attribute> Attributes { get; } = new List<Attribute>();
        public List<Tag> ChildTags { get; } = new List<Tag>();
        public bool HasChildTags => ChildTags.Count > 0;
    }

    public class Document : Tag
    {
        private static readonly Regex TokenRx = new Regex(
            @"<!--.*?-->|<%.*?%>|</(?<close>[\w:.\-]+)\s*>|<(?<open>[\w:.\-]+)(?<attrs>(?:\s+[^\s=/>]+(?:\s*=\s*(?:""[^""]*""|'[^']*'|<%.*?%>|[^\s>]+))?)*)\s*/?>",
            RegexOptions.Singleline | RegexOptions.Compiled);
        private static readonly Regex AttrRx = new Regex(@"([^\s=/>]+)(?:\s*=\s*(?:""([^""]*)""|'([^']*)'|(<%.*?%>)|([^\s>]+)))?", RegexOptions.Singleline | RegexOptions.Compiled);

        public Document(string markup) : base(TagType.TEXT, "", markup ?? "")
        {
            string s = markup ?? ""; int pos = 0;
            foreach (Match m in TokenRx.Matches(s))
            {
                if (m.Index > pos) ChildTags.Add(new Tag(TagType.TEXT, "", s.Substring(pos, m.Index - pos)));
                pos = m.Index + m.Length;
                Tag t;
                if (m.Value.StartsWith("<!--")) t = new Tag(TagType.COMMENT, "", m.Value);
                else if (m.Value.StartsWith("<%")) t = new Tag(TagType.DIRECTIVE, "", m.Value);
                else if (m.Groups["close"].Success) t = new Tag(TagType.CLOSE, m.Groups["close"].Value, m.Value);
                else
                {
                    t = new Tag(TagType.OPEN, m.Groups["open"].Value, m.Value);
                    foreach (Match a in AttrRx.Matches(m.Groups["attrs"].Value))
                    {
                        string v = a.Groups[2].Success ? a.Groups[2].Value : a.Groups[3].Success ? a.Groups[3].Value : a.Groups[4].Success ? a.Groups[4].Value : a.Groups[5].Value;
                        t.Attributes.Add(new Attribute(a.Groups[1].Value, v));
                    }
                }
                ChildTags.Add(t);
            }
            if (pos < s.Length) ChildTags.Add(new Tag(TagType.TEXT, "", s.Substring(pos)));
        }
    }
}
