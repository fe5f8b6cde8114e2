namespace UiPath {
    using System.Activities;
    using System.Linq.Expressions;
    using System.Windows.Markup;
    using System.Activities.Expressions;
    using UiPath.Core;
    using UiPath.Core.Activities;
    
    
    public static class MapFilePathToActivity_93063903935340c8aab522ec692cb083 {
        public static System.Activities.Activity MapFilePathToActivity(string relativePath) {
            if (relativePath == "ElvoTix_Login.xaml") {
                return new TalbeBex.ElvoTix_Login();
            }
            else {
                if (relativePath == "ElvoTix_Logout.xaml") {
                    return new TalbeBex.ElvoTix_Logout();
                }
            }
            return null;
        }
    }
}
