// Clicks the tabs named on the command line (x2 clicks tab 2 and refuses the switch to it) of the
// stand-in control, with the events received through AxXTab and through the interop's provider.
namespace TabExample
{
    using System;
    using System.Collections.Generic;
    using System.Runtime.InteropServices;
    using AxTab_Control;
    using Tab_Control;
    using Tab_Control.StandIn;

    internal static class Program
    {
        private static void Main(string[] args)
        {
            XTabStandIn control = new XTabStandIn();
            HashSet<short> refused = new HashSet<short>();

            // What AxHost's CreateSink does on Windows: the wrapper's multicaster advised on the control.
            AxXTab tab = new AxXTab();
            int cookie;
            control.Advise(new AxXTabEventMulticaster(tab), out cookie);
            tab.BeforeTabSwitch += (sender, e) =>
            {
                e.bCancel = refused.Contains(e.iNewActiveTab);
                Console.WriteLine("AxXTab.BeforeTabSwitch to tab {0}{1}", e.iNewActiveTab, e.bCancel ? ": refused" : "");
            };
            tab.TabSwitch += (sender, e) => Console.WriteLine("AxXTab.TabSwitch from tab {0}", e.iLastActiveTab);

            // What the runtime does for a COM client adding a handler: the provider named by __XTab_Event.
            ComEventInterfaceAttribute events = (ComEventInterfaceAttribute)typeof(__XTab_Event).GetCustomAttributes(typeof(ComEventInterfaceAttribute), false)[0];
            __XTab_Event client = (__XTab_Event)Activator.CreateInstance(events.EventProvider, control);
            client.BeforeTabSwitch += (short iNewActiveTab, ref bool bCancel) =>
                Console.WriteLine("__XTab_Event.BeforeTabSwitch to tab {0}, cancelled: {1}", iNewActiveTab, bCancel);
            client.TabSwitch += iLastActiveTab => Console.WriteLine("__XTab_Event.TabSwitch from tab {0}", iLastActiveTab);

            foreach (string arg in args)
            {
                bool refuse = arg.StartsWith("x");
                short index = short.Parse(refuse ? arg.Substring(1) : arg);
                if (refuse)
                    refused.Add(index);
                Console.WriteLine("click tab {0}", index);
                control.ClickTab(index);
                Console.WriteLine("active tab: {0}", control.ActiveTab);
            }
        }
    }
}
