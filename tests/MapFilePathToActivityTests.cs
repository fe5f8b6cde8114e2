/*
 * Checks that the mapping returns the matching activity type for each workflow file name, and null
 * for a file it does not know.
 */
using TalbeBex;
using UiPath;
using Xunit;

public class MapFilePathToActivityTests
{
    [Fact]
    public void MapsEachWorkflowFileToItsActivity()
    {
        Assert.IsType<ElvoTix_Login>(MapFilePathToActivity_93063903935340c8aab522ec692cb083.MapFilePathToActivity("ElvoTix_Login.xaml"));
        Assert.IsType<ElvoTix_Logout>(MapFilePathToActivity_93063903935340c8aab522ec692cb083.MapFilePathToActivity("ElvoTix_Logout.xaml"));
        Assert.Null(MapFilePathToActivity_93063903935340c8aab522ec692cb083.MapFilePathToActivity("Main.xaml"));
    }
}
