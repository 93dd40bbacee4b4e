/*
 * Drives the control's events through __XTab_Event, using the event provider type named by its
 * ComEventInterface attribute and created with the control as argument. Adding a handler advises a
 * sink on the control and removing one unadvises it, which the tests observe through AdvisedCount.
 * The last removal and a Dispose with sinks go on to Marshal.ReleaseComObject, so those tests
 * expect an ArgumentException and check that the sinks were unadvised first. The two static
 * helpers drive key, mouse and plain events and are shared with AxXTabTests.
 */
namespace TabControl.Tests
{
    using System;
    using System.Collections.Generic;
    using System.Runtime.InteropServices;
    using Tab_Control;
    using Tab_Control.StandIn;
    using Xunit;

    // The control's events through __XTab_Event, with the provider that the runtime creates from
    // its ComEventInterface attribute: adding, removing and disposing.
    public class EventProviderTests
    {
        private readonly XTabStandIn control = new XTabStandIn();
        private readonly List<string> log = new List<string>();
        private readonly __XTab_Event events;

        public EventProviderTests()
        {
            // The provider type is read from the attribute rather than named, and is built with
            // the control as its only constructor argument, so every connection it makes goes to
            // this control.
            ComEventInterfaceAttribute attribute = (ComEventInterfaceAttribute)typeof(__XTab_Event).GetCustomAttributes(typeof(ComEventInterfaceAttribute), false)[0];
            events = (__XTab_Event)Activator.CreateInstance(attribute.EventProvider, control);
        }

        [Fact]
        public void ATabClickReachesTheHandlers()
        {
            // The handler has a ref parameter, so the lambda has to spell out its parameter types.
            events.BeforeTabSwitch += (short iNewActiveTab, ref bool bCancel) => log.Add("before " + iNewActiveTab + " " + bCancel);
            events.TabSwitch += iLastActiveTab => log.Add("switch from " + iLastActiveTab);

            control.ClickTab(2);

            Assert.Equal(new[] { "before 2 False", "switch from 0" }, log);
            Assert.Equal(2, control.ActiveTab);
        }

        [Fact]
        public void ACancelKeepsTheActiveTab()
        {
            events.BeforeTabSwitch += (short iNewActiveTab, ref bool bCancel) => bCancel = iNewActiveTab == 3;
            events.TabSwitch += iLastActiveTab => log.Add("switch from " + iLastActiveTab);

            control.ClickTab(1);
            // Only the switch to 3 is cancelled: the first click logs a switch from 0, and the
            // second leaves ActiveTab at 1 and raises no TabSwitch.
            control.ClickTab(3);

            Assert.Equal(new[] { "switch from 0" }, log);
            Assert.Equal(1, control.ActiveTab);
        }

        [Fact]
        public void WhatHandlersChangeInByRefValuesReachesTheControl()
        {
            events.KeyDown += (ref short KeyCode, ref short Shift) => { KeyCode += 1; Shift = 1; };
            events.KeyUp += (ref short KeyCode, ref short Shift) => { KeyCode += 2; Shift = 2; };
            events.KeyPress += (ref short KeyAscii) => KeyAscii = 0;
            events.MouseDown += (ref short Button, ref short Shift, ref float x, ref float y) => { Button = 2; Shift = 3; x = 1; y = 2; };
            events.MouseMove += (ref short Button, ref short Shift, ref float x, ref float y) => { Button = 4; Shift = 5; x = 3; y = 4; };
            events.MouseUp += (ref short Button, ref short Shift, ref float x, ref float y) => { Button = 6; Shift = 7; x = 5; y = 6; };

            // Each handler changes its ref arguments; the helper's checks, such as keyCode 65
            // becoming 66 after KeyDown, pass only if those changes are copied back to the caller.
            GiveInputAndCheckWhatTheHandlersLeft(control);
        }

        [Fact]
        public void EachEventReachesItsOwnHandler()
        {
            events.Click += () => log.Add("Click");
            events.DblClick += () => log.Add("DblClick");
            events.AfterCompleteInit += () => log.Add("AfterCompleteInit");
            events.DrawBackground += (lhWnd, lhDC) => log.Add("DrawBackground " + lhWnd + " " + lhDC);
            events.DrawTabs += (lhWnd, lhDC) => log.Add("DrawTabs " + lhWnd + " " + lhDC);
            events.DrawOnActiveTabChange += (lhWnd, lhDC) => log.Add("DrawOnActiveTabChange " + lhWnd + " " + lhDC);
            events.ShowHideFocus += (lhWnd, lhDC, bIsFocused) => log.Add("ShowHideFocus " + lhWnd + " " + lhDC + " " + bIsFocused);

            RaiseTheEventsWithoutByRefValues(control);

            Assert.Equal(new[] { "AfterCompleteInit", "Click", "DblClick", "DrawBackground 1 2", "DrawTabs 3 4", "DrawOnActiveTabChange 5 6", "ShowHideFocus 7 8 True" }, log);
        }

        [Fact]
        public void AnEventWithNoHandlerLeavesTheValuesAsTheyWere()
        {
            // A Click handler is added so the provider is connected, yet KeyDown and the tab
            // switch have none. The key values stay 65 and 1 and the switch still happens. The
            // empty log shows that ClickTab does not raise Click.
            events.Click += () => log.Add("Click");

            short keyCode = 65, shift = 1;
            control.KeyDown(ref keyCode, ref shift);
            control.ClickTab(1);

            Assert.Equal(new short[] { 65, 1 }, new[] { keyCode, shift });
            Assert.Equal(1, control.ActiveTab);
            Assert.Empty(log);
        }

        [Fact]
        public void EachHandlerHasItsOwnConnectionAndRemovingOneUnadvisesOnlyIt()
        {
            __XTab_TabSwitchEventHandler first = iLastActiveTab => log.Add("first");
            __XTab_TabSwitchEventHandler second = iLastActiveTab => log.Add("second");
            events.TabSwitch += first;
            events.TabSwitch += second;
            // Each += advises a sink of its own, so two handlers on the same event give two
            // connections.
            Assert.Equal(2, control.AdvisedCount);

            events.TabSwitch -= first;
            control.ClickTab(1);

            Assert.Equal(1, control.AdvisedCount);
            Assert.Equal(new[] { "second" }, log);
        }

        [Fact]
        public void RemovingAHandlerNeverAddedChangesNothing()
        {
            __XTab_ClickEventHandler added = () => log.Add("added");
            // Removing before adding finds no match and leaves the one connection in place. So
            // does removing a lambda, since each lambda is a new delegate instance.
            events.Click -= added;
            events.Click += added;
            events.Click -= () => log.Add("never added");
            events.DblClick -= () => log.Add("never added");

            control.Click();

            Assert.Equal(1, control.AdvisedCount);
            Assert.Equal(new[] { "added" }, log);
        }

        // Only real COM gets past Marshal.ReleaseComObject: it refuses the managed stand-in, after
        // the sinks are unadvised.
        [Fact]
        public void TheLastRemovalUnadvisesItsSinkBeforeTheRelease()
        {
            __XTab_ClickEventHandler click = () => log.Add("Click");
            events.Click += click;

            // AdvisedCount is read after the throw, so a count of 0 shows the unadvise ran before
            // the release failed.
            Assert.Throws<ArgumentException>(() => events.Click -= click);
            Assert.Equal(0, control.AdvisedCount);
        }

        [Fact]
        public void DisposeUnadvisesEverySinkBeforeTheRelease()
        {
            ((IDisposable)events).Dispose();
            events.Click += () => log.Add("Click");
            events.TabSwitch += iLastActiveTab => log.Add("TabSwitch");
            // The two TabSwitch lambdas are separate instances, so together with the Click handler
            // three sinks are advised, and the second Dispose must unadvise all of them.
            events.TabSwitch += iLastActiveTab => log.Add("TabSwitch");

            Assert.Throws<ArgumentException>(() => ((IDisposable)events).Dispose());
            Assert.Equal(0, control.AdvisedCount);
        }

        // Key and mouse input, checked against what the handlers of the two tests that call this set.
        internal static void GiveInputAndCheckWhatTheHandlersLeft(XTabStandIn control)
        {
            // The same variables go into each call, so each step starts from what the previous
            // handlers left. KeyDown adds 1 to 65 giving 66 and sets shift to 1. KeyUp adds 2
            // giving 68 and sets shift to 2. KeyPress clears 97 to 0, and each mouse event
            // replaces all four values.
            short keyCode = 65, shift = 0, keyAscii = 97, button = 1;
            float mouseX = 10, mouseY = 20;
            control.KeyDown(ref keyCode, ref shift);
            Assert.Equal(new short[] { 66, 1 }, new[] { keyCode, shift });
            control.KeyUp(ref keyCode, ref shift);
            Assert.Equal(new short[] { 68, 2 }, new[] { keyCode, shift });
            control.KeyPress(ref keyAscii);
            Assert.Equal(0, keyAscii);
            control.MouseDown(ref button, ref shift, ref mouseX, ref mouseY);
            Assert.Equal(new object[] { (short)2, (short)3, 1f, 2f }, new object[] { button, shift, mouseX, mouseY });
            control.MouseMove(ref button, ref shift, ref mouseX, ref mouseY);
            Assert.Equal(new object[] { (short)4, (short)5, 3f, 4f }, new object[] { button, shift, mouseX, mouseY });
            control.MouseUp(ref button, ref shift, ref mouseX, ref mouseY);
            Assert.Equal(new object[] { (short)6, (short)7, 5f, 6f }, new object[] { button, shift, mouseX, mouseY });
        }

        internal static void RaiseTheEventsWithoutByRefValues(XTabStandIn control)
        {
            // The order and the distinct values 1 to 8 fix the expected logs in both tests, so
            // each draw event's log entry shows which pair of handles it received.
            control.AfterCompleteInit();
            control.Click();
            control.DblClick();
            control.DrawBackground(1, 2);
            control.DrawTabs(3, 4);
            control.DrawOnActiveTabChange(5, 6);
            control.ShowHideFocus(7, 8, true);
        }
    }
}
