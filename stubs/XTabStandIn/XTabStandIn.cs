// Stand-in for the native XTab ActiveX control, which can't be had here and needs COM: not the
// real control. It is the event source that the interop's event provider and AxXTab's multicaster
// connect to (the connection-point container and connection point for __XTab), and it calls every
// advised sink as the control does on tab clicks, input, drawing, focus and init.
namespace Tab_Control.StandIn
{
    using System;
    using System.Collections.Generic;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    public sealed class XTabStandIn : IConnectionPointContainer, IConnectionPoint
    {
        private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);
        private const int CONNECT_E_CANNOTCONNECT = unchecked((int)0x80040202);

        // Keyed by cookie; cookies only grow, so the sinks are called in the order they were advised.
        private readonly SortedDictionary<int, __XTab> sinks = new SortedDictionary<int, __XTab>();
        private int lastCookie;

        public short ActiveTab { get; private set; }

        public int AdvisedCount
        {
            get { return sinks.Count; }
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__XTab).GUID)
                throw new COMException("The control has no connection point for " + riid, CONNECT_E_NOCONNECTION);
            ppCP = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            __XTab sink = pUnkSink as __XTab;
            if (sink == null)
                throw new COMException("The sink does not implement __XTab", CONNECT_E_CANNOTCONNECT);
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, sink);
        }

        public void Unadvise(int dwCookie)
        {
            if (!sinks.Remove(dwCookie))
                throw new COMException("No sink is advised with cookie " + dwCookie, CONNECT_E_NOCONNECTION);
        }

        /// <summary>
        /// A click on a tab: the sinks may cancel the switch in BeforeTabSwitch; otherwise the tab
        /// becomes active and TabSwitch tells the sinks which tab was left.
        /// </summary>
        public void ClickTab(short tab)
        {
            bool cancel = false;
            foreach (__XTab sink in Advised())
                sink.BeforeTabSwitch(tab, ref cancel);
            if (cancel)
                return;
            short last = ActiveTab;
            ActiveTab = tab;
            foreach (__XTab sink in Advised())
                sink.TabSwitch(last);
        }

        public void Click()
        {
            foreach (__XTab sink in Advised())
                sink.Click();
        }

        public void DblClick()
        {
            foreach (__XTab sink in Advised())
                sink.DblClick();
        }

        // Input: each sink sees what the sinks before it left, and the caller gets back the last.
        public void KeyDown(ref short keyCode, ref short shift)
        {
            foreach (__XTab sink in Advised())
                sink.KeyDown(ref keyCode, ref shift);
        }

        public void KeyUp(ref short keyCode, ref short shift)
        {
            foreach (__XTab sink in Advised())
                sink.KeyUp(ref keyCode, ref shift);
        }

        public void KeyPress(ref short keyAscii)
        {
            foreach (__XTab sink in Advised())
                sink.KeyPress(ref keyAscii);
        }

        public void MouseDown(ref short button, ref short shift, ref float x, ref float y)
        {
            foreach (__XTab sink in Advised())
                sink.MouseDown(ref button, ref shift, ref x, ref y);
        }

        public void MouseMove(ref short button, ref short shift, ref float x, ref float y)
        {
            foreach (__XTab sink in Advised())
                sink.MouseMove(ref button, ref shift, ref x, ref y);
        }

        public void MouseUp(ref short button, ref short shift, ref float x, ref float y)
        {
            foreach (__XTab sink in Advised())
                sink.MouseUp(ref button, ref shift, ref x, ref y);
        }

        public void AfterCompleteInit()
        {
            foreach (__XTab sink in Advised())
                sink.AfterCompleteInit();
        }

        public void DrawBackground(int hWnd, int hDC)
        {
            foreach (__XTab sink in Advised())
                sink.DrawBackground(hWnd, hDC);
        }

        public void DrawTabs(int hWnd, int hDC)
        {
            foreach (__XTab sink in Advised())
                sink.DrawTabs(hWnd, hDC);
        }

        public void DrawOnActiveTabChange(int hWnd, int hDC)
        {
            foreach (__XTab sink in Advised())
                sink.DrawOnActiveTabChange(hWnd, hDC);
        }

        public void ShowHideFocus(int hWnd, int hDC, bool focused)
        {
            foreach (__XTab sink in Advised())
                sink.ShowHideFocus(hWnd, hDC, focused);
        }

        // A copy, so that a handler may add or remove handlers while an event is raised.
        private List<__XTab> Advised()
        {
            return new List<__XTab>(sinks.Values);
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            throw new NotImplementedException();
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            throw new NotImplementedException();
        }

        public void EnumConnections(out IEnumConnections ppEnum)
        {
            throw new NotImplementedException();
        }
    }
}
