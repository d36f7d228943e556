// Stand-in for a browser engine, not a browser: Mono's WebBrowser control loads this plug-in (assembly
// mono-webkit, class Mono.WebKit.WebBrowser) when MONO_BROWSER_ENGINE=webkit. It renders nothing. A page
// load fetches the page over HTTP with the framework's WebRequest (so the proxy settings apply) and keeps
// its <title>. As in a browser, a navigation returns at once and its load events come later, on the
// control's thread. Every other member does nothing or answers empty. It is C#, not Visual Basic, because
// Visual Basic cannot declare IWebBrowser.CreateNewWindow, an event whose delegate returns a value
// (error BC31084).
using System;
using System.IO;
using System.Net;
using System.Text.RegularExpressions;
using System.Threading;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    /// <summary>The engine, and the Navigation it hands out.</summary>
    public class WebBrowser : IWebBrowser, INavigation
    {
        public const string CannotShowTitle = "The page could not be shown";

        Page page;
        System.Windows.Forms.WebBrowser control;
        string current;
        int loads;
        bool loading;

        public bool Load(IntPtr handle, int width, int height)
        {
            control = (System.Windows.Forms.WebBrowser)System.Windows.Forms.Control.FromHandle(handle);
            // Mono's DocumentTitle answers "" until the control's Document has been read after a load.
            // This handler is added before the form's own, so they and later readers see the title.
            control.DocumentCompleted += (sender, e) => { var document = control.Document; };
            return true;
        }

        /// <summary>
        /// Starts loading the page and returns. The page is fetched on a worker thread; its load then
        /// starts and finishes on the control's thread, unless a later navigation has replaced it. A page
        /// that cannot be fetched finishes as an error page.
        /// </summary>
        public void Go(string url)
        {
            if (!url.Contains("://")) url = "http://" + url;
            url = current = new Uri(url).AbsoluteUri;
            int load = ++loads;
            loading = true;
            ThreadPool.QueueUserWorkItem(state =>
            {
                string title = CannotShowTitle, address = url;
                try
                {
                    using (WebResponse response = WebRequest.Create(url).GetResponse())
                    using (var reader = new StreamReader(response.GetResponseStream()))
                    {
                        Match found = Regex.Match(reader.ReadToEnd(), "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase | RegexOptions.Singleline);
                        title = WebUtility.HtmlDecode(found.Groups[1].Value).Trim();
                        address = response.ResponseUri.AbsoluteUri;
                    }
                }
                catch (System.Exception) { }
                try { control.BeginInvoke((Action)(() => { if (load == loads) Show(new Page(address, title)); })); }
                catch (InvalidOperationException) { } // the control is gone
            });
        }

        void Show(Page shown)
        {
            loading = false;
            LoadStarted?.Invoke(this, new LoadStartedEventArgs(shown.Url, ""));
            page = shown;
            LoadCommited?.Invoke(this, new LoadCommitedEventArgs(shown.Url));
            LoadFinished?.Invoke(this, new LoadFinishedEventArgs(shown.Url));
        }

        public void Go(string url, LoadFlags flags) => Go(url);
        public void Reload() { if (current != null) Go(current); }

        /// <summary>A plain reload shows the page held, as from a cache, unless a load is under way.</summary>
        public void Reload(ReloadOption option)
        {
            if (option == ReloadOption.None && !loading && page != null) Show(page);
            else Reload();
        }

        public INavigation Navigation => this;
        public IDocument Document => page;
        public event LoadStartedEventHandler LoadStarted;
        public event LoadCommitedEventHandler LoadCommited;
        public event LoadFinishedEventHandler LoadFinished;

        public void Shutdown() { }
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }
        public void Activate() { }
        public void Deactivate() { }
        public void Resize(int width, int height) { }
        public void Render(byte[] data) { }
        public void Render(string html) { }
        public void Render(string html, string uri, string contentType) { }
        public void ExecuteScript(string script) { }
        public bool Initialized => false;
        public IWindow Window => null;
        public bool Offline { get; set; }
        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
        public event EventHandler Focus;
        public event CreateNewWindowEventHandler CreateNewWindow;
        public event AlertEventHandler Alert;
        public event ProgressChangedEventHandler ProgressChanged;
        public event StatusChangedEventHandler StatusChanged;
        public event SecurityChangedEventHandler SecurityChanged;
        public event ContextMenuEventHandler ContextMenuShown;
        public event NavigationRequestedEventHandler NavigationRequested;

        public bool Back() => false;
        public bool Forward() => false;
        public void Home() { }
        public void Stop() { }
        public void Go(int offset) { }
        public void Go(int offset, bool relative) { }
        public bool CanGoBack => false;
        public bool CanGoForward => false;
        public int HistoryCount => 0;
    }

    /// <summary>A loaded page: its address and title.</summary>
    public class Page : IDocument
    {
        public Page(string url, string title) { Url = url; Title = title; }

        public string Title { get; set; }
        public string Url { get; }

        public IAttribute CreateAttribute(string name) => null;
        public IElement CreateElement(string tagName) => null;
        public IElement GetElementById(string id) => null;
        public IElement GetElement(int x, int y) => null;
        public IElementCollection GetElementsByTagName(string name) => null;
        public void Write(string text) { }
        public string InvokeScript(string script) => "";
        public IElement Active => null;
        public string ActiveLinkColor { get; set; }
        public IElementCollection Anchors => null;
        public IElementCollection Applets => null;
        public string Background { get; set; }
        public string BackColor { get; set; }
        public IElement Body => null;
        public string Charset { get; set; }
        public string Cookie { get; set; }
        public IElement DocumentElement => null;
        public IDocumentType DocType => null;
        public string Domain => "";
        public string ForeColor { get; set; }
        public IElementCollection Forms => null;
        public IElementCollection Images => null;
        public IDOMImplementation Implementation => null;
        public string LinkColor { get; set; }
        public IElementCollection Links => null;
        public IStylesheetList Stylesheets => null;
        public string VisitedLinkColor { get; set; }
        public IWindow Window => null;
        public event EventHandler LoadStopped;

        public INode InsertBefore(INode newChild, INode refChild) => null;
        public INode ReplaceChild(INode newChild, INode oldChild) => null;
        public INode RemoveChild(INode child) => null;
        public INode AppendChild(INode child) => null;
        public void FireEvent(string eventName) { }
        public void AttachEventHandler(string eventName, EventHandler handler) { }
        public void DetachEventHandler(string eventName, EventHandler handler) { }
        public void AttachEventHandler(string eventName, Delegate handler) { }
        public void DetachEventHandler(string eventName, Delegate handler) { }
        public IAttributeCollection Attributes => null;
        public INodeList ChildNodes => null;
        public INode FirstChild => null;
        public INode LastChild => null;
        public string LocalName => "";
        public INode Next => null;
        public IDocument Owner => null;
        public INode Parent => null;
        public INode Previous => null;
        public NodeType Type => NodeType.Document;
        public string Value { get; set; }
        public IntPtr AccessibleObject => IntPtr.Zero;
        public event NodeEventHandler Click, DoubleClick, KeyDown, KeyPress, KeyUp, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseOver, MouseUp, OnFocus, OnBlur;
    }
}
