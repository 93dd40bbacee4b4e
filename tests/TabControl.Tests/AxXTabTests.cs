/*
 * Checks that AxXTab turns the control's callbacks into .NET events. The constructor advises an
 * AxXTabEventMulticaster wrapping tab on the control. Each test then subscribes handlers on tab,
 * drives the control, and checks the log, the argument values and ActiveTab. Two tests reuse the
 * input and checks in EventProviderTests, so their handlers must set exactly the values those
 * helpers expect.
 */
namespace TabControl.Tests
{
    using System.Collections.Generic;
    using AxTab_Control;
    using Tab_Control.StandIn;
    using Xunit;

    // The control calls AxXTabEventMulticaster as its __XTab sink, advised as AxHost's CreateSink
    // does on Windows, and AxXTab raises its events.
    public class AxXTabTests
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so every test gets its own control, wrapper,
        /// log and connection.
        /// </summary>
        private readonly XTabStandIn control = new XTabStandIn();
        private readonly AxXTab tab = new AxXTab();
        private readonly List<string> log = new List<string>();

        public AxXTabTests()
        {
            int cookie;
            // Without this advise the control has no sink to call, so no handler on tab would run.
            control.Advise(new AxXTabEventMulticaster(tab), out cookie);
        }

        [Fact]
        public void ATabClickRaisesTheEventsWithTheWrapperAsSender()
        {
            tab.BeforeTabSwitch += (sender, e) => log.Add((sender == tab) + " before " + e.iNewActiveTab + " " + e.bCancel);
            tab.TabSwitch += (sender, e) => log.Add((sender == tab) + " switch from " + e.iLastActiveTab);

            control.ClickTab(3);

            // The active tab starts at 0, so the switch to 3 is reported first with bCancel still
            // False and then as a switch from 0.
            Assert.Equal(new[] { "True before 3 False", "True switch from 0" }, log);
            Assert.Equal(3, control.ActiveTab);
        }

        [Fact]
        public void ACancelKeepsTheActiveTab()
        {
            tab.BeforeTabSwitch += (sender, e) => e.bCancel = e.iNewActiveTab == 2;
            tab.TabSwitch += (sender, e) => log.Add("switch from " + e.iLastActiveTab);

            // The click on 1 switches and logs a switch from 0; the click on 2 is cancelled, so
            // TabSwitch is not raised and ActiveTab stays 1.
            control.ClickTab(1);
            control.ClickTab(2);

            Assert.Equal(new[] { "switch from 0" }, log);
            Assert.Equal(1, control.ActiveTab);
        }

        [Fact]
        public void WhatHandlersChangeInTheArgumentsReachesTheControl()
        {
            tab.KeyDownEvent += (sender, e) => { e.keyCode += 1; e.shift = 1; };
            tab.KeyUpEvent += (sender, e) => { e.keyCode += 2; e.shift = 2; };
            tab.KeyPressEvent += (sender, e) => e.keyAscii = 0;
            tab.MouseDownEvent += (sender, e) => { e.button = 2; e.shift = 3; e.x = 1; e.y = 2; };
            tab.MouseMoveEvent += (sender, e) => { e.button = 4; e.shift = 5; e.x = 3; e.y = 4; };
            tab.MouseUpEvent += (sender, e) => { e.button = 6; e.shift = 7; e.x = 5; e.y = 6; };

            // The helper checks, for example, that KeyDown turns keyCode 65 into 66 and KeyUp then
            // into 68, which only holds if the changes made to e reach the control.
            EventProviderTests.GiveInputAndCheckWhatTheHandlersLeft(control);
        }

        [Fact]
        public void EachEventReachesItsOwnHandler()
        {
            tab.ClickEvent += (sender, e) => log.Add((sender == tab) + " Click");
            tab.DblClick += (sender, e) => log.Add((sender == tab) + " DblClick");
            tab.AfterCompleteInit += (sender, e) => log.Add((sender == tab) + " AfterCompleteInit");
            tab.DrawBackground += (sender, e) => log.Add((sender == tab) + " DrawBackground " + e.lhWnd + " " + e.lhDC);
            tab.DrawTabs += (sender, e) => log.Add((sender == tab) + " DrawTabs " + e.lhWnd + " " + e.lhDC);
            tab.DrawOnActiveTabChange += (sender, e) => log.Add((sender == tab) + " DrawOnActiveTabChange " + e.lhWnd + " " + e.lhDC);
            tab.ShowHideFocus += (sender, e) => log.Add((sender == tab) + " ShowHideFocus " + e.lhWnd + " " + e.lhDC + " " + e.bIsFocused);

            EventProviderTests.RaiseTheEventsWithoutByRefValues(control);

            // The expected order is the order in which the helper raises the events, not the order
            // in which the handlers were added.
            Assert.Equal(new[] { "True AfterCompleteInit", "True Click", "True DblClick", "True DrawBackground 1 2", "True DrawTabs 3 4", "True DrawOnActiveTabChange 5 6", "True ShowHideFocus 7 8 True" }, log);
        }

        [Fact]
        public void AnEventWithNoHandlerLeavesTheValuesAsTheyWere()
        {
            short button = 1, shift = 2;
            float x = 3, y = 4;
            control.MouseDown(ref button, ref shift, ref x, ref y);
            control.ClickTab(1);

            // With no handler subscribed the values 1, 2, 3 and 4 come back unchanged, and the tab
            // click still switches since nothing can cancel it.
            Assert.Equal(new object[] { (short)1, (short)2, 3f, 4f }, new object[] { button, shift, x, y });
            Assert.Equal(1, control.ActiveTab);
        }
    }
}
