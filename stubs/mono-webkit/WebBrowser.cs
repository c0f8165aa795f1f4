// A stand-in for the browser engine behind Mono's System.Windows.Forms.WebBrowser, which Debian
// does not ship. Mono loads it as the assembly "mono-webkit" when MONO_BROWSER_ENGINE=webkit.
// It fetches nothing over the network and renders no HTML: it keeps the history, completes each
// navigation on the next turn of the message loop, reads file: addresses, and draws the address
// and the page's text as plain text.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
	public class WebBrowser : IWebBrowser, INavigation
	{
		Control control;
		string pending;
		readonly List<string> history = new List<string> ();
		int current = -1;
		readonly Page page = new Page ();

		public bool Load (IntPtr handle, int width, int height)
		{
			control = Control.FromHandle (handle);
			control.Paint += (sender, e) => e.Graphics.DrawString (page.Url + "\n\n" + page.OuterHTML, control.Font, Brushes.Black, control.ClientRectangle);
			page.Changed = control.Invalidate;
			return true;
		}

		public bool Initialized => true;
		public IDocument Document => page;
		public INavigation Navigation => this;

		public void Go (string url)
		{
			pending = url;
			control.BeginInvoke (new MethodInvoker (() => {
				if (pending == null)
					return;
				string next = pending;
				pending = null;
				history.RemoveRange (current + 1, history.Count - current - 1);
				history.Add (next);
				Complete (history.Count - 1);
			}));
		}

		public void Stop () => pending = null;
		public bool CanGoBack => current > 0;
		public bool CanGoForward => current < history.Count - 1;
		public int HistoryCount => history.Count;

		public bool Back ()
		{
			if (!CanGoBack)
				return false;
			// Back and Forward raise LoadStarted, LoadCommited and LoadFinished before they
			// return, whereas a real engine loads the history entry asynchronously and raises
			// these events later.
			Complete (current - 1);
			return true;
		}

		public bool Forward ()
		{
			if (!CanGoForward)
				return false;
			Complete (current + 1);
			return true;
		}

		void Complete (int index)
		{
			current = index;
			string url = history [index];
			LoadStarted?.Invoke (this, new LoadStartedEventArgs (url, ""));
			Uri uri = new Uri (url);
			page.Url = url;
			page.OuterHTML = uri.IsFile && File.Exists (uri.LocalPath) ? File.ReadAllText (uri.LocalPath) : "";
			LoadCommited?.Invoke (this, new LoadCommitedEventArgs (url));
			LoadFinished?.Invoke (this, new LoadFinishedEventArgs (url));
		}

		/// <summary>
		/// These history, home and reload calls do nothing in this stub, whereas a real engine
		/// navigates to the history entry or reloads the page.
		/// </summary>
		public void Go (int index) { }
		public void Go (int index, bool relative) { }
		public void Go (string url, LoadFlags flags) => Go (url);
		public void Home () { }
		public void Reload () { }
		public void Reload (ReloadOption option) { }
		public void Activate () { }
		public void Deactivate () { }
		/// <summary>
		/// Scripts are ignored and Render shows nothing in this stub, unlike a real engine, which
		/// runs the script or displays the given content.
		/// </summary>
		public void ExecuteScript (string script) { }
		public void FocusIn (FocusOption focus) { }
		public void FocusOut () { }
		public void Render (byte [] data) { }
		public void Render (string html) { }
		public void Render (string html, string uri, string contentType) { }
		public void Resize (int width, int height) { }
		public void Shutdown () { }
		public bool Offline { get; set; }
		public IWindow Window => null;

		public event AlertEventHandler Alert;
		public event ContextMenuEventHandler ContextMenuShown;
		public event CreateNewWindowEventHandler CreateNewWindow;
		public event EventHandler Focus;
		public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
		public event LoadCommitedEventHandler LoadCommited;
		public event LoadFinishedEventHandler LoadFinished;
		public event LoadStartedEventHandler LoadStarted;
		public event NavigationRequestedEventHandler NavigationRequested;
		public event ProgressChangedEventHandler ProgressChanged;
		public event SecurityChangedEventHandler SecurityChanged;
		public event StatusChangedEventHandler StatusChanged;
	}

	// The loaded page: the document and its one element, which holds the whole text.
	class Page : IDocument, IElement
	{
		string html = "";
		internal Action Changed = () => { };

		public string Url { get; set; }
		/// <summary>
		/// The document serves as its own document element, so DocumentElement reports node type
		/// Document and Body is null, unlike a real DOM, where the document element is the html
		/// element.
		/// </summary>
		public IElement DocumentElement => this;
		public string OuterHTML { get => html; set { html = value; Changed (); } }

		public IElement Active => null;
		public string ActiveLinkColor { get; set; }
		public IElementCollection Anchors => null;
		public IElementCollection Applets => null;
		public string BackColor { get; set; }
		public string Background { get; set; }
		public IElement Body => null;
		public string Charset { get; set; }
		public string Cookie { get; set; }
		public IDocumentType DocType => null;
		public string Domain => null;
		public string ForeColor { get; set; }
		public IElementCollection Forms => null;
		public IElementCollection Images => null;
		public IDOMImplementation Implementation => null;
		public string LinkColor { get; set; }
		public IElementCollection Links => null;
		public IStylesheetList Stylesheets => null;
		public string Title { get; set; }
		public string VisitedLinkColor { get; set; }
		public IWindow Window => null;
		public IAttribute CreateAttribute (string name) => null;
		public IElement CreateElement (string tagName) => null;
		public IElement GetElement (int x, int y) => null;
		public IElement GetElementById (string id) => null;
		public IElementCollection GetElementsByTagName (string id) => null;
		public string InvokeScript (string script) => null;
		public void Write (string text) { }

		public IElementCollection All => null;
		public IElementCollection Children => null;
		public int ClientHeight => 0;
		public int ClientWidth => 0;
		public Stream ContentStream => null;
		public bool Disabled { get; set; }
		public string InnerHTML { get; set; }
		public string InnerText { get; set; }
		public int OffsetHeight => 0;
		public int OffsetLeft => 0;
		public IElement OffsetParent => null;
		public int OffsetTop => 0;
		public int OffsetWidth => 0;
		public string OuterText { get; set; }
		public int ScrollHeight => 0;
		public int ScrollLeft { get; set; }
		public int ScrollTop { get; set; }
		public int ScrollWidth => 0;
		public string Style { get; set; }
		public int TabIndex { get; set; }
		public string TagName => null;
		public IElement AppendChild (IElement child) => null;
		public void Blur () { }
		public void Focus () { }
		public string GetAttribute (string name) => null;
		public bool HasAttribute (string name) => false;
		public void ScrollIntoView (bool alignWithTop) { }
		public void SetAttribute (string name, string value) { }

		public IntPtr AccessibleObject => IntPtr.Zero;
		public IAttributeCollection Attributes => null;
		public INodeList ChildNodes => null;
		public INode FirstChild => null;
		public INode LastChild => null;
		public string LocalName => null;
		public INode Next => null;
		public IDocument Owner => this;
		public INode Parent => null;
		public INode Previous => null;
		public NodeType Type => NodeType.Document;
		public string Value { get; set; }
		public INode AppendChild (INode child) => null;
		public void AttachEventHandler (string eventName, Delegate handler) { }
		public void AttachEventHandler (string eventName, EventHandler handler) { }
		public void DetachEventHandler (string eventName, Delegate handler) { }
		public void DetachEventHandler (string eventName, EventHandler handler) { }
		public void FireEvent (string eventName) { }
		public INode InsertBefore (INode newChild, INode refChild) => null;
		public INode RemoveChild (INode child) => null;
		public INode ReplaceChild (INode newChild, INode oldChild) => null;

		public event EventHandler LoadStopped;
		public event NodeEventHandler Click, DoubleClick, KeyDown, KeyPress, KeyUp, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseOver, MouseUp, OnBlur, OnFocus;
	}
}
