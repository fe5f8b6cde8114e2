/*
 * Runs the login and logout workflows through WorkflowInvoker, using the file-name-to-activity
 * mapping, and checks the browser element and log lines they produce. The constructor writes a
 * temporary assets JSON file, points ROBOT_ASSETS at it and BROWSER_PAGES at a pages folder beside
 * the test binaries, then redirects Console.Out into a StringWriter. Dispose restores the console
 * and culture and deletes the assets file. Login returns the browser through out_Browser, and
 * Logout takes it back as in_Browser.
 */
using System;
using System.Activities;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using UiPath.Core;
using Xunit;
using static UiPath.MapFilePathToActivity_93063903935340c8aab522ec692cb083;

// The current directory, the console and the stand-ins' settings are process-wide.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class ActivitiesTests : IDisposable
{
    /// <summary>
    /// Captured before any workflow runs, so tests can check that the workflows leave the process
    /// current directory unchanged.
    /// </summary>
    private readonly string startDirectory = Environment.CurrentDirectory;
    /// <summary>
    /// Saved so Dispose can undo the culture change one test makes.
    /// </summary>
    private readonly CultureInfo culture = CultureInfo.CurrentCulture;
    private readonly TextWriter console = Console.Out;
    private readonly StringWriter log = new StringWriter();
    /// <summary>
    /// GetTempFileName creates an empty file; the constructor fills it before any workflow reads
    /// it.
    /// </summary>
    private readonly string assets = Path.GetTempFileName();

    public ActivitiesTests()
    {
        // Keyed by "Default - Modern" and then the asset name, holding the Username and Password
        // the login test expects typed into the page.
        File.WriteAllText(assets, """{ "Default - Modern": { "ElvoTix_Credential": { "Username": "robot", "Password": "s3cret" } } }""");
        Environment.SetEnvironmentVariable("ROBOT_ASSETS", assets);
        Environment.SetEnvironmentVariable("BROWSER_PAGES", Path.Combine(AppContext.BaseDirectory, "pages"));
        // From here on, log lines the workflows write to Console.Out land in log, which Lines
        // reads.
        Console.SetOut(log);
    }

    public void Dispose()
    {
        Console.SetOut(console);
        CultureInfo.CurrentCulture = culture;
        // The environment variables are not reset; the next test's constructor overwrites them.
        File.Delete(assets);
    }

    /// <summary>
    /// Invokes with no inputs and casts the workflow's out_Browser output to UiElement.
    /// </summary>
    private static UiElement Login() => (UiElement)WorkflowInvoker.Invoke(MapFilePathToActivity("ElvoTix_Login.xaml"), new Dictionary<string, object>())["out_Browser"];

    private static void Logout(UiElement browser) => WorkflowInvoker.Invoke(MapFilePathToActivity("ElvoTix_Logout.xaml"), new Dictionary<string, object> { ["in_Browser"] = browser });

    /// <summary>
    /// RemoveEmptyEntries drops the empty piece after the trailing newline, so two logged lines
    /// give exactly two entries.
    /// </summary>
    private string[] Lines() => log.ToString().Split(Environment.NewLine, StringSplitOptions.RemoveEmptyEntries);

    [Fact]
    public void LoginTypesTheCredentialIntoThePortalInAPrivateMaximizedWindow()
    {
        var browser = Login();

        Assert.True(browser.IsOpen);
        Assert.True(browser.IsPrivate);
        Assert.True(browser.IsMaximized);
        Assert.Equal("https://portal.example/isak/?module=user&page=Authentication&action=login", browser.Url);
        Assert.Equal("Calmelor", browser.Title);
        Assert.Equal("robot", browser.Find("<webctrl tag='INPUT' type='text' />").Value);
        Assert.Equal("s3cret", browser.Find("<webctrl tag='INPUT' type='password' />").Value);
        Assert.True(browser.Find("<webctrl aaname='Login' tag='SPAN' />").Clicked);
        Assert.Equal(new[] { "Info: Enter 'ElvoTix_Login'", "Info: Exit 'ElvoTix_Login'" }, Lines());
        Assert.Equal(startDirectory, Environment.CurrentDirectory);
    }

    [Fact]
    public void LoginWithoutTheCredentialAssetPassesTheCredentialErrorOn()
    {
        // Keeps the folder key but removes the credential, so the lookup fails inside the login
        // workflow.
        File.WriteAllText(assets, """{ "Default - Modern": {} }""");

        var error = Assert.Throws<InvalidOperationException>(() => Login());

        Assert.Contains("'ElvoTix_Credential'", error.Message);
        // Only Enter is logged, because the exception leaves the workflow before its Exit line.
        Assert.Equal(new[] { "Info: Enter 'ElvoTix_Login'" }, Lines());
        Assert.Equal(startDirectory, Environment.CurrentDirectory);
    }

    [Fact]
    public void LogoutClosesTheWindowOfALogin()
    {
        var browser = Login();

        Logout(browser);

        Assert.False(browser.IsOpen);
        Assert.Equal(new[] { "Info: Enter 'ElvoTix_Logout'", "Info: Exit 'ElvoTix_Logout'" }, Lines()[2..]);
    }

    [Fact]
    public void LogoutClosesTheWindowWhereTheCultureSeparatesListsWithSemicolons()
    {
        var browser = Login();
        // Danish culture separates lists with semicolons; it is set after Login so only Logout
        // runs under it.
        CultureInfo.CurrentCulture = new CultureInfo("da-DK");

        Logout(browser);

        Assert.False(browser.IsOpen);
    }

    [Fact]
    public void LogoutWithoutABrowserThrowsAndKeepsTheCurrentDirectory()
    {
        // The directory check afterwards confirms the failing workflow still leaves the current
        // directory as it found it.
        Assert.Throws<InvalidOperationException>(() => Logout(null));

        Assert.Equal(startDirectory, Environment.CurrentDirectory);
    }
}
