// A plain stand-in for a real web engine behind Mono's System.Windows.Forms.WebBrowser, which has
// no engine on Debian; nothing is drawn. With MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser's Manager
// loads this assembly (mono-webkit.dll beside the program) and creates Mono.WebKit.WebBrowser. It
// keeps a history, reads local paths and file: and http(s) addresses through WebRequest, and gives
// a short error page for an address that can't be read. Of the page only <title> and the body's
// attributes are read. Members that neither Mono nor the program reach throw.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Threading;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;
using Exception = System.Exception;

#pragma warning disable 67
namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser, INavigation
    {
        readonly Document doc = new Document();
        readonly List<string> history = new List<string>();
        int index = -1;
        int loading;
        System.Windows.Forms.WebBrowser host;

        public bool Load(IntPtr handle, int width, int height)
        {
            host = System.Windows.Forms.Control.FromHandle(handle) as System.Windows.Forms.WebBrowser;
            return true;
        }
        public void Shutdown() => loading++;
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }
        public void Activate() { }
        public void Deactivate() { }
        public void Resize(int width, int height) { }
        public void Render(byte[] data) => throw Node.No;
        public void Render(string html) => throw Node.No;
        public void Render(string html, string uri, string contentType) => throw Node.No;
        public void ExecuteScript(string script) => throw Node.No;
        public bool Initialized => true;
        public IWindow Window => throw Node.No;
        public IDocument Document => doc;
        public bool Offline { get; set; }
        public INavigation Navigation => this;

        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
        public event EventHandler Focus;
        public event CreateNewWindowEventHandler CreateNewWindow;
        public event AlertEventHandler Alert;
        public event LoadStartedEventHandler LoadStarted;
        public event LoadCommitedEventHandler LoadCommited;
        public event ProgressChangedEventHandler ProgressChanged;
        public event LoadFinishedEventHandler LoadFinished;
        public event StatusChangedEventHandler StatusChanged;
        public event SecurityChangedEventHandler SecurityChanged;
        public event ContextMenuEventHandler ContextMenuShown;
        public event NavigationRequestedEventHandler NavigationRequested;

        // Go adds a history entry once the page has arrived; Back, Forward and Reload open one
        // that is already there.
        public void Go(string url) => Open(Address(url), -1);
        public void Go(string url, LoadFlags flags) => Go(url);
        public bool Back() => Step(index - 1);
        public bool Forward() => Step(index + 1);
        public void Reload() => Step(index);
        public void Reload(ReloadOption option) => Step(index);
        public void Home() => Go("about:blank");
        public void Stop() => loading++;
        public bool CanGoBack => index > 0;
        public bool CanGoForward => index < history.Count - 1;
        public int HistoryCount => history.Count;
        public void Go(int index) => throw Node.No;
        public void Go(int index, bool relative) => throw Node.No;

        bool Step(int at)
        {
            if (at < 0 || at >= history.Count) return false;
            Open(history[at], at);
            return true;
        }

        static string Address(string url)
        {
            Uri uri;
            url = (url ?? "").Trim();
            if (!Uri.TryCreate(url, UriKind.Absolute, out uri)) Uri.TryCreate("http://" + url, UriKind.Absolute, out uri);
            return uri == null ? "about:blank" : uri.AbsoluteUri;
        }

        // The events are posted to the caller's thread, so they come after Go returns; the page
        // is read on a thread of its own. Stop, or a newer load, drops a load still under way.
        void Open(string url, int at)
        {
            int id = ++loading;
            var ui = SynchronizationContext.Current ?? new System.Windows.Forms.WindowsFormsSynchronizationContext();
            ui.Post(_ =>
            {
                if (id != loading) return;
                LoadStarted?.Invoke(this, new LoadStartedEventArgs(url, ""));
                Status("Opening " + url);
                Progress(0);
                new Thread(() =>
                {
                    string reached = url, html = Read(ref reached);
                    ui.Post(__ => { if (id == loading) Show(html, reached, at); }, null);
                }) { IsBackground = true }.Start();
            }, null);
        }

        static string Read(ref string url)
        {
            if (url.StartsWith("about:")) return "";
            try
            {
                using (var response = WebRequest.Create(url).GetResponse())
                using (var reader = new StreamReader(response.GetResponseStream()))
                {
                    url = response.ResponseUri.AbsoluteUri;
                    return reader.ReadToEnd();
                }
            }
            catch (Exception e)
            {
                return "<html><head><title>Cannot open page</title></head><body><h1>Cannot open page</h1><p>"
                    + WebUtility.HtmlEncode(url) + "</p><p>" + WebUtility.HtmlEncode(e.Message) + "</p></body></html>";
            }
        }

        // Open raised LoadStarted, StatusChanged and ProgressChanged 0; this raises ProgressChanged
        // 100, LoadCommited, ProgressChanged -1, LoadFinished and StatusChanged "Done".
        void Show(string html, string url, int at)
        {
            Progress(100);
            doc.Html = html;
            doc.Address = url;
            if (at < 0)
            {
                history.RemoveRange(index + 1, history.Count - index - 1);
                history.Add(url);
                index = history.Count - 1;
            }
            else history[index = at] = url;
            // Mono's WebBrowser makes the HtmlDocument that DocumentTitle reads only after
            // LoadFinished; marking it ready here lets the Navigated handler read the new title.
            if (host != null)
            {
                typeof(System.Windows.Forms.WebBrowserBase).GetField("documentReady", BindingFlags.NonPublic | BindingFlags.Instance)?.SetValue(host, true);
                GC.KeepAlive(host.Document);
            }
            LoadCommited?.Invoke(this, new LoadCommitedEventArgs(url));
            Progress(-1);
            LoadFinished?.Invoke(this, new LoadFinishedEventArgs(url));
            Status("Done");
        }

        void Progress(int done) => ProgressChanged?.Invoke(this, new Mono.WebBrowser.ProgressChangedEventArgs(done, 100));
        void Status(string text) => StatusChanged?.Invoke(this, new StatusChangedEventArgs(text, 0));
    }

    // What the document and its elements share; no node tree is kept.
    class Node : INode
    {
        internal static Exception No => new NotImplementedException();
        public INode InsertBefore(INode newChild, INode refChild) => throw No;
        public INode ReplaceChild(INode newChild, INode oldChild) => throw No;
        public INode RemoveChild(INode child) => throw No;
        public INode AppendChild(INode child) => throw No;
        public void FireEvent(string eventName) => throw No;
        public void AttachEventHandler(string eventName, EventHandler handler) => throw No;
        public void DetachEventHandler(string eventName, EventHandler handler) => throw No;
        public void AttachEventHandler(string eventName, Delegate handler) => throw No;
        public void DetachEventHandler(string eventName, Delegate handler) => throw No;
        public IAttributeCollection Attributes => throw No;
        public INodeList ChildNodes => throw No;
        public INode FirstChild => throw No;
        public INode LastChild => throw No;
        public string LocalName => throw No;
        public INode Next => throw No;
        public IDocument Owner => throw No;
        public INode Parent => throw No;
        public INode Previous => throw No;
        public NodeType Type => throw No;
        public string Value { get; set; }
        public IntPtr AccessibleObject => throw No;
        public event NodeEventHandler Click, DoubleClick, KeyDown, KeyPress, KeyUp, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseOver, MouseUp, OnFocus, OnBlur;
    }

    // The page's text and address. The html element's OuterHTML is the whole text (DocumentText
    // reads and sets it); Title, BackColor and the body's attributes are read from it when asked.
    class Document : Node, IDocument
    {
        internal string Html = "";
        internal string Address;

        internal string Attribute(string tag, string name)
        {
            var m = Regex.Match(Html, "<" + tag + @"\b[^>]*?\s" + name + @"\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>]+))", RegexOptions.IgnoreCase);
            return m.Groups[1].Value + m.Groups[2].Value + m.Groups[3].Value;
        }

        public string Url => Address;
        public IElement DocumentElement => new Element(this, "html");
        public IElement Body => new Element(this, "body");
        public IElement Active => Body;
        public string Title
        {
            get => WebUtility.HtmlDecode(Regex.Match(Html, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase | RegexOptions.Singleline).Groups[1].Value).Trim();
            set => throw No;
        }
        // Mono reads "#" and hex digits as an ARGB number, so six digits get an opaque alpha in
        // front. A page without bgcolor is white.
        public string BackColor
        {
            get
            {
                string color = Attribute("body", "bgcolor");
                var m = Regex.Match(color, "^#?([0-9a-f]{6})$", RegexOptions.IgnoreCase);
                return m.Success ? "#FF" + m.Groups[1].Value : color == "" ? "#FFFFFFFF" : color;
            }
            set => throw No;
        }

        public IAttribute CreateAttribute(string name) => throw No;
        public IElement CreateElement(string tagName) => throw No;
        public IElement GetElementById(string id) => throw No;
        public IElement GetElement(int x, int y) => throw No;
        public IElementCollection GetElementsByTagName(string id) => throw No;
        public void Write(string text) => throw No;
        public string InvokeScript(string script) => throw No;
        public string ActiveLinkColor { get; set; }
        public IElementCollection Anchors => throw No;
        public IElementCollection Applets => throw No;
        public string Background { get; set; }
        public string Charset { get; set; }
        public string Cookie { get; set; }
        public IDocumentType DocType => throw No;
        public string Domain => throw No;
        public string ForeColor { get; set; }
        public IElementCollection Forms => throw No;
        public IElementCollection Images => throw No;
        public IDOMImplementation Implementation => throw No;
        public string LinkColor { get; set; }
        public IElementCollection Links => throw No;
        public IStylesheetList Stylesheets => throw No;
        public string VisitedLinkColor { get; set; }
        public IWindow Window => throw No;
        public event EventHandler LoadStopped;
    }

    // The html element, whose OuterHTML is the page, or the body element, of which only the
    // attributes are read.
    class Element : Node, IElement
    {
        readonly Document doc;
        readonly string tag;
        public Element(Document doc, string tag) { this.doc = doc; this.tag = tag; }

        public string GetAttribute(string name) => doc.Attribute(tag, name);
        public string OuterHTML
        {
            get => tag == "html" ? doc.Html : throw No;
            set => doc.Html = tag == "html" ? value : throw No;
        }

        public string TagName => throw No;
        public bool HasAttribute(string name) => throw No;
        public IElement AppendChild(IElement child) => throw No;
        public void Blur() => throw No;
        public void Focus() => throw No;
        public IElementCollection GetElementsByTagName(string id) => throw No;
        public void ScrollIntoView(bool alignWithTop) => throw No;
        public void SetAttribute(string name, string value) => throw No;
        public IElementCollection All => throw No;
        public IElementCollection Children => throw No;
        public int ClientWidth => throw No;
        public int ClientHeight => throw No;
        public int ScrollHeight => throw No;
        public int ScrollWidth => throw No;
        public int ScrollLeft { get; set; }
        public int ScrollTop { get; set; }
        public int OffsetHeight => throw No;
        public int OffsetWidth => throw No;
        public int OffsetLeft => throw No;
        public int OffsetTop => throw No;
        public IElement OffsetParent => throw No;
        public string InnerText { get; set; }
        public string InnerHTML { get; set; }
        public string OuterText { get; set; }
        public string Style { get; set; }
        public int TabIndex { get; set; }
        public bool Disabled { get; set; }
        public Stream ContentStream => throw No;
    }
}
