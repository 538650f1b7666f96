/*
 * Builds the shell with the Tabbed or the Explorer theme, shows it, and finds its controls by
 * name. The queue timer's tick is fired by reflection, and events are pumped until the
 * asynchronous queue reply or the published target arrives. Next, Accept, the Online Banking
 * toolbar item and the Explorer navigator button are clicked. The results are checked in the
 * labels and buttons, in the context service's targets and in the main workspace's active part.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.WinForms;
using Microsoft.Practices.SmartClient.Services.Context;
using Microsoft.VisualStudio.TestTools.UnitTesting;
using Desktop.Common.Context;
using Desktop.Module.OnlineBankingModule;
using Desktop.Shell;

[TestClass]
public class ShellTests
{
    private static ShellForm Open(string theme)
    {
        ShellForm shell = new ShellForm(theme);
        shell.Show();
        return shell;
    }

    /// <summary>
    /// The search covers all descendants. With no match, Find returns an empty array, and [0]
    /// throws IndexOutOfRangeException, which fails the test.
    /// </summary>
    private static T Find<T>(Control parent, string name) where T : Control
    {
        return (T)parent.Controls.Find(name, true)[0];
    }

    /// <summary>
    /// This runs the message loop for at most 10 seconds so asynchronous replies and UI-thread
    /// deliveries can land. The closing assert fails if the condition still does not hold.
    /// </summary>
    private static void PumpUntil(Func<bool> condition)
    {
        DateTime end = DateTime.Now.AddSeconds(10);
        while (!condition() && DateTime.Now < end) Application.DoEvents();
        Assert.IsTrue(condition());
    }

    private static void Tick(ShellForm shell)
    {
        // Reads the queue view's private timer field and calls Timer's protected OnTick, which
        // raises Tick at once without waiting for the interval.
        Timer timer = (Timer)typeof(Desktop.Themes.TabbedTheme.QueueView).GetField("timer", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(Find<Control>(shell, "queueView"));
        typeof(Timer).GetMethod("OnTick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(timer, new object[] { EventArgs.Empty });
    }

    [TestMethod]
    public void TabbedThemeShowsQueueAndNavigation()
    {
        using (ShellForm shell = Open("Tabbed"))
        {
            Assert.IsTrue(Find<Control>(shell, "queueView").Visible);
            ToolStrip toolStrip = Find<ToolStrip>(shell, "toolStrip");
            // Exactly one toolbar item is expected, the application of the module the shell loads.
            Assert.AreEqual(1, toolStrip.Items.Count);
            Assert.AreEqual("Online Banking", toolStrip.Items[0].Name);
        }
    }

    [TestMethod]
    public void QueueTickShowsCustomerThenNextAndAccept()
    {
        using (ShellForm shell = Open("Tabbed"))
        {
            Label name = Find<Label>(shell, "lblCustomerName");
            Button accept = Find<Button>(shell, "cmdAcceptCall");
            Button next = Find<Button>(shell, "cmdGetNextInQueue");
            Tick(shell);
            // The queue reply is asynchronous, so the test pumps until the first customer is
            // shown.
            PumpUntil(() => name.Text == "Ann Lee");
            Assert.IsTrue(accept.Enabled && next.Enabled);
            next.PerformClick();
            // Next updates the label synchronously, so no pumping is needed before this check.
            Assert.AreEqual("Bob Stone", name.Text);
            accept.PerformClick();
            Tick(shell);
            Application.DoEvents();
            // After Accept, a further tick and one pass of the message loop must leave the
            // accepted customer shown.
            Assert.AreEqual("Bob Stone", name.Text);
        }
    }

    [TestMethod]
    public void AcceptedCustomerReachesOnlineBanking()
    {
        using (ShellForm shell = Open("Tabbed"))
        {
            IList<TargetContext> targets = shell.RootWorkItem.Services.Get<IContextService>().TargetContexts;
            Label name = Find<Label>(shell, "lblCustomerName");
            Tick(shell);
            PumpUntil(() => name.Text == "Ann Lee");
            Find<Button>(shell, "cmdAcceptCall").PerformClick();
            // The accepted customer reaches the context service only through published events, so
            // the test pumps until one target is stored.
            PumpUntil(() => targets.Count == 1);
            Assert.AreEqual(1001, ((Target)targets[0].ContextData).ID);
            // The target's Name is expected to be the customer's last name.
            Assert.AreEqual("Lee", targets[0].Name);
        }
    }

    [TestMethod]
    public void OnlineBankingItemShowsWebView()
    {
        using (ShellForm shell = Open("Tabbed"))
        {
            Find<ToolStrip>(shell, "toolStrip").Items[0].PerformClick();
            OnlineBankingWebView view = (OnlineBankingWebView)Find<DeckWorkspace>(shell, "mainWorkspace").ActiveSmartPart;
            Assert.AreEqual("http://localhost:3705/Desktop.SampleWebApplication/Default.aspx", view.Url.ToString());
        }
    }

    [TestMethod]
    public void ExplorerThemeOpensWithNavigatorAndQueue()
    {
        using (ShellForm shell = Open("Explorer"))
        {
            Assert.IsTrue(Find<Control>(shell, "queueView").Visible);
            // The Explorer navigator names each button after its application, so the button is
            // found by that name.
            Find<Button>(shell, "Online Banking").PerformClick();
            Assert.IsInstanceOfType(Find<DeckWorkspace>(shell, "mainWorkspace").ActiveSmartPart, typeof(OnlineBankingWebView));
        }
    }
}
