// Does the robot's part: gets the activities by workflow file name and runs ElvoTix_Login, then
// ElvoTix_Logout on the window that the login hands back.
using System;
using System.Activities;
using System.Collections.Generic;
using UiPath.Core;
using static UiPath.MapFilePathToActivity_93063903935340c8aab522ec692cb083;

try
{
    var browser = (UiElement)WorkflowInvoker.Invoke(MapFilePathToActivity("ElvoTix_Login.xaml"), new Dictionary<string, object>())["out_Browser"];
    Console.WriteLine($"Window: '{browser.Title}' at {browser.Url}, private: {browser.IsPrivate}, maximized: {browser.IsMaximized}");
    Console.WriteLine($"User name field: {browser.Find("<webctrl tag='INPUT' type='text' />").Value}");
    Console.WriteLine($"Password field: {browser.Find("<webctrl tag='INPUT' type='password' />").Value.Length} characters");
    Console.WriteLine($"Login clicked: {browser.Find("<webctrl aaname='Login' tag='SPAN' />").Clicked}");

    WorkflowInvoker.Invoke(MapFilePathToActivity("ElvoTix_Logout.xaml"), new Dictionary<string, object> { ["in_Browser"] = browser });
    Console.WriteLine($"Window closed: {!browser.IsOpen}");
    return 0;
}
catch (Exception error)
{
    Console.WriteLine($"{error.GetType().Name}: {error.Message}");
    return 1;
}
