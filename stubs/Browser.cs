// Stand-in for the browser and the robot's UI automation host (UiPath.Core.UiElement): an
// in-memory browser window. Opening a URL shows the saved page that the folder named by the
// setting BROWSER_PAGES holds for it, at <host>/<path>/index.xhtml; a page's elements are the
// XHTML elements, which selectors match by tag and attributes.
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace UiPath.Core
{
    /// <summary>A browser window.</summary>
    public class UiElement
    {
        private readonly IReadOnlyList<PageElement> elements;

        internal UiElement(string url, bool isPrivate, bool isMaximized)
        {
            var uri = new System.Uri(url);
            var page = XDocument.Load(Path.Combine(System.Environment.GetEnvironmentVariable("BROWSER_PAGES"), uri.Host, uri.AbsolutePath.Trim('/'), "index.xhtml"));
            Url = url;
            Title = page.Descendants().FirstOrDefault(e => e.Name.LocalName == "title")?.Value;
            elements = page.Descendants().Select(e => new PageElement(e)).ToList();
            IsOpen = true;
            IsPrivate = isPrivate;
            IsMaximized = isMaximized;
        }

        public string Url { get; }

        public string Title { get; }

        public bool IsOpen { get; internal set; }

        public bool IsPrivate { get; }

        public bool IsMaximized { get; }

        /// <summary>The first element of the page that has every attribute of the selector, or null.</summary>
        public PageElement Find(string selector)
        {
            var attributes = Regex.Matches(selector, @"([\w:]+)='([^']*)'").Select(m => (m.Groups[1].Value, m.Groups[2].Value)).ToList();
            return elements.FirstOrDefault(element => attributes.All(a => string.Equals(element.Attribute(a.Item1), a.Item2, System.StringComparison.OrdinalIgnoreCase)));
        }
    }

    /// <summary>An element of the page in a window, with what was typed into it and whether it was clicked.</summary>
    public class PageElement
    {
        private readonly XElement node;

        internal PageElement(XElement node)
        {
            this.node = node;
            Value = (string)node.Attribute("value") ?? "";
        }

        public string Value { get; internal set; }

        public bool Clicked { get; internal set; }

        internal string Attribute(string name) => name switch
        {
            "tag" => node.Name.LocalName,
            "aaname" or "check:text" => node.Value.Trim(),
            _ => (string)node.Attribute(name) ?? "",
        };
    }
}
