// Stand-in for a browser engine: Mono's System.Windows.Forms.WebBrowser loads this assembly
// (mono-webkit) when MONO_BROWSER_ENGINE=webkit. It fetches and renders nothing: the page area
// shows the address loaded, with a real back/forward history and the load events Mono turns
// into Navigating, Navigated and DocumentCompleted. It is C#, not Visual Basic, because VB
// cannot implement IWebBrowser (its CreateNewWindow event's delegate returns a value).
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    /// <summary>
    /// Keeps history as a list of addresses with an index, current, that Go, Back and Forward move;
    /// Go drops any entries after current before appending. Each load raises LoadStarted at once,
    /// then restarts a 50 ms timer whose Tick shows the address and raises LoadCommited and
    /// LoadFinished, so a load ends after that fixed delay rather than after a real fetch. Load
    /// must run first, since it creates the label and timer the others use.
    /// </summary>
    public class WebBrowser : IWebBrowser, INavigation
    {
        readonly List<string> history = new List<string>();
        int current = -1;
        Label page;
        Timer timer;

        public bool Initialized { get; private set; }
        public INavigation Navigation { get { return this; } }

        public bool Load(IntPtr handle, int width, int height)
        {
            page = new Label { Dock = DockStyle.Fill };
            Control.FromHandle(handle).Controls.Add(page);
            timer = new Timer { Interval = 50 };
            timer.Tick += Finish;
            Initialized = true;
            return true;
        }

        public void Go(string url)
        {
            history.RemoveRange(current + 1, history.Count - current - 1);
            history.Add(url);
            current++;
            Start();
        }

        public void Go(string url, LoadFlags flags) { Go(url); }

        public bool Back()
        {
            if (!CanGoBack) return false;
            current--;
            Start();
            return true;
        }

        public bool Forward()
        {
            if (!CanGoForward) return false;
            current++;
            Start();
            return true;
        }

        public void Reload() { if (current >= 0) Start(); }
        public void Reload(ReloadOption option) { Reload(); }

        public void Stop() { timer.Stop(); }

        public bool CanGoBack { get { return current > 0; } }
        public bool CanGoForward { get { return current < history.Count - 1; } }
        public int HistoryCount { get { return history.Count; } }

        void Start()
        {
            if (LoadStarted != null) LoadStarted(this, new LoadStartedEventArgs(history[current], null));
            timer.Stop();
            timer.Start();
        }

        void Finish(object sender, EventArgs e)
        {
            timer.Stop();
            string url = history[current];
            page.Text = url;
            if (LoadCommited != null) LoadCommited(this, new LoadCommitedEventArgs(url));
            if (LoadFinished != null) LoadFinished(this, new LoadFinishedEventArgs(url));
        }

        public event LoadStartedEventHandler LoadStarted;
        public event LoadCommitedEventHandler LoadCommited;
        public event LoadFinishedEventHandler LoadFinished;

        // Nothing below is needed by a page that is only an address.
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
        public IWindow Window { get { return null; } }
        public IDocument Document { get { return null; } }
        public bool Offline { get; set; }
        public void Home() { }
        public void Go(int index) { }
        public void Go(int index, bool relative) { }
        public event NodeEventHandler KeyDown { add { } remove { } }
        public event NodeEventHandler KeyPress { add { } remove { } }
        public event NodeEventHandler KeyUp { add { } remove { } }
        public event NodeEventHandler MouseClick { add { } remove { } }
        public event NodeEventHandler MouseDoubleClick { add { } remove { } }
        public event NodeEventHandler MouseDown { add { } remove { } }
        public event NodeEventHandler MouseEnter { add { } remove { } }
        public event NodeEventHandler MouseLeave { add { } remove { } }
        public event NodeEventHandler MouseMove { add { } remove { } }
        public event NodeEventHandler MouseUp { add { } remove { } }
        public event EventHandler Focus { add { } remove { } }
        public event CreateNewWindowEventHandler CreateNewWindow { add { } remove { } }
        public event AlertEventHandler Alert { add { } remove { } }
        public event ProgressChangedEventHandler ProgressChanged { add { } remove { } }
        public event StatusChangedEventHandler StatusChanged { add { } remove { } }
        public event SecurityChangedEventHandler SecurityChanged { add { } remove { } }
        public event ContextMenuEventHandler ContextMenuShown { add { } remove { } }
        public event NavigationRequestedEventHandler NavigationRequested { add { } remove { } }
    }
}
