/*
 * Defines a workflow activity that opens a browser window in an incognito session, reads a
 * username and secure password from a robot credential asset, types both into a login form, clicks
 * the login button and returns the browser element through out_Browser. The constructor registers
 * the namespaces and assembly references that the Visual Basic expressions need, a compiled
 * expression root, and a delegate that builds the activity tree on demand. GetImplementation
 * assembles that tree: an outer try/catch/finally that can switch the process's current directory
 * to a content folder and restore it, around two log messages that bracket an application card.
 * The card's body runs the credential lookup, the two typing steps and the click, in that order.
 * Init records an id string for chosen nodes in IdRefDictionary, which GetImplementation resets
 * before any node is recorded.
 */
using System;
using System.Activities;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Markup;
using System.Diagnostics;
using System.Activities.Expressions;
using System.Activities.Statements;

namespace TalbeBex
{
    /// <summary>
    /// Designer metadata: Browsable and Category control whether and where the activity appears in
    /// the toolbox, and DisplayName is the label shown. The class derives from Activity rather than
    /// CodeActivity, so it has no Execute method of its own; all of its behaviour comes from the
    /// tree that GetImplementation returns. The Description value is an opaque string and is kept
    /// exactly as written.
    /// </summary>
    [Browsable(true)]
    [DisplayName("ElvoTix_Login")]
    [Description("UPTF000000B4eyI8SGVscExpbms+a19fQmFja2luZ0ZpZWxkIjpudWxsLCI8SW5pdGlhbFRvb2x0aXA+a19fQmFja2luZ0ZpZWxkIjpudWxsLCI8VG9vbHRpcD5rX19CYWNraW5nRmllbGQiOm51bGwsIjxWZXJzaW9uPmtfX0JhY2tpbmdGaWVsZCI6MX0=")]
    [Category("ElvoTix.ActivitiesV2")]
    public class ElvoTix_Login : System.Activities.Activity
    {
        /// <summary>
        /// The application card in GetImplementation binds its OutUiElement to the Visual Basic
        /// reference "out_Browser", so the runtime resolves that text to this property by name.
        /// Renaming the property without changing that expression string breaks the binding, and
        /// the caller then receives no browser element. The argument is only written after the card
        /// has attached to or opened the window; if the card fails, the exception is rethrown and
        /// out_Browser is never set.
        /// </summary>
        [Category("Output")]
        public OutArgument<UiPath.Core.UiElement> out_Browser { get; set; }


        /// <summary>
        /// Setup happens in a set order. First the namespace imports and assembly references are
        /// attached, then the implementation delegate, then the compiled expression root. The
        /// constructor itself builds no activities: the tree is created only when the runtime
        /// invokes the Implementation delegate, so the cost of building it and any errors in it
        /// show up at that point and not when the object is created.
        /// </summary>
        public ElvoTix_Login()
        {
            // These imports let the expression texts in the tree use short names. For example,
            // "System.Environment.CurrentDirectory" and "System.IO.Path.Combine" resolve through
            // the System and System.IO imports, and the UiPath namespaces cover the automation
            // types. Removing an entry that an expression relies on makes that expression fail to
            // resolve when the activity tree is prepared.
            TextExpression.SetNamespacesForImplementation(this, new System.Collections.Generic.List<string>
            {
                "System.Activities",
                "System.Activities.Statements",
                "System.Activities.Expressions",
                "System.Activities.Validation",
                "System.Activities.XamlIntegration",
                "Microsoft.VisualBasic",
                "Microsoft.VisualBasic.Activities",
                "System",
                "System.Collections",
                "System.Collections.Generic",
                "System.Collections.ObjectModel",
                "System.Data",
                "System.Diagnostics",
                "System.Drawing",
                "System.IO",
                "System.Linq",
                "System.Net.Mail",
                "System.Xml",
                "System.Xml.Linq",
                "UiPath.Core",
                "UiPath.Core.Activities",
                "System.Windows.Markup",
                "System.Security",
                "System.Reflection",
                "System.Runtime.Serialization",
                "UiPath.UIAutomationNext.Enums",
                "UiPath.UIAutomationCore.Contracts",
                "UiPath.UIAutomationNext.Activities",
                "UiPath.Shared.Activities",
                "UiPath.Platform.ObjectLibrary",
                "System.ComponentModel"
            });
            
            // The assemblies whose types the expressions may name. The list works together with
            // the namespace imports above: an import only helps if the assembly that defines the
            // namespace is also listed here. For example, the UiPath.Core types used by
            // out_Browser and the logging steps need the matching UiPath assembly entries.
            TextExpression.SetReferencesForImplementation(this, new System.Collections.Generic.List<AssemblyReference>
            {
                new AssemblyReference
                {
                    // Each entry is built from a simple assembly name only, with no version,
                    // culture or public key token. Whatever version of that assembly the process
                    // loads is the one the expressions are checked against.
                    AssemblyName = new System.Reflection.AssemblyName("Microsoft.VisualBasic")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("mscorlib")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Activities")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Collections")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.ComponentModel.TypeConverter")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Core")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Data")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Data.Common")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Data.DataSetExtensions")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Drawing")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Drawing.Common")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Drawing.Primitives")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Linq")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Net.Mail")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.ObjectModel")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Private.CoreLib")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Xaml")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Xml")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Xml.Linq")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.System.Activities")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.UiAutomation.Activities")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.Studio.Constants")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Security.Permissions")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Runtime.InteropServices")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Reflection.DispatchProxy")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Reflection.TypeExtensions")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Reflection.Metadata")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Console")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Configuration.ConfigurationManager")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.ComponentModel")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Memory")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Private.Uri")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.Workflow")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Private.ServiceModel")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Runtime.Serialization.Formatters")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Private.DataContractSerialization")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.Runtime.Serialization.Primitives")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.UIAutomationNext")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.UIAutomationCore")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.UIAutomationNext.Activities")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.Testing.Activities")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.OCR.Activities")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.Platform")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.ComponentModel.EventBasedAsync")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("PresentationFramework")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("WindowsBase")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("Microsoft.Win32.Primitives")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("System.ComponentModel.Primitives")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.System.Activities.Design")
                },
                new AssemblyReference
                {
                    AssemblyName = new System.Reflection.AssemblyName("UiPath.System.Activities.ViewModels")
                }
            });
            // The runtime calls this delegate when it needs the activity's body. Because it points
            // at GetImplementation, each call produces a new tree and a new IdRefDictionary
            // instead of reusing objects from an earlier call.
            this.Implementation = new Func<System.Activities.Activity>(this.GetImplementation);
            
            // This registers an expression root object that is built from this activity instance.
            // It is the object through which the runtime resolves the Visual Basic expression
            // texts used in the implementation tree, such as "Username", "Password" and
            // "out_Browser". The text of each expression has to match what that root expects, so
            // changing an expression string here can break resolution even when the text itself is
            // valid Visual Basic.
            CompiledExpressionInvoker.SetCompiledExpressionRootForImplementation(this, new ElvoTix_Login_Expressions(this));
        }


        /// <summary>
        /// Builds the whole activity tree from the inside out. The shared pieces come first: the
        /// catch handler, the directory variable, the card body delegate, the three targets and the
        /// credential variables. The typing sequence is built next and becomes the card body, the
        /// browser target is built after that, and last comes the outer try/catch/finally, which
        /// refers to all of them. A piece has to exist before it is placed into a larger block, so
        /// this order cannot simply be reversed.
        /// </summary>
        private System.Activities.Activity GetImplementation()
        {
            // The dictionary has to be created before the first Init call; otherwise Init would
            // throw a NullReferenceException on Add. Creating a new one on each call also stops
            // Dictionary.Add from throwing for duplicate keys when the tree is rebuilt, because
            // each rebuild starts empty.
            IdRefDictionary = new System.Collections.Generic.Dictionary<object, string>();
            // The handler catches System.Exception, so any failure in the try block reaches it. It
            // first restores the saved current directory when the flag expression is true, then
            // rethrows the same exception, so the caller still sees the failure and out_Browser
            // remains unset. The handler is built before the outer sequence because that sequence
            // places it directly in its Catches collection.
            var catchException = new Catch<System.Exception>
            {
                Action = new ActivityAction<System.Exception>
                {
                    DisplayName = "ActivityAction`1",
                    Handler = new Sequence
                    {
                        Activities = 
                        {
                            new If
                            {
                                // The same flag expression is also evaluated in the try block and
                                // in the finally block. When it is false, none of the three blocks
                                // touches Environment.CurrentDirectory, and the saved variable
                                // stays null.
                                Condition = new InArgument<System.Boolean>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.Boolean>("__TalbeBex.ElvoTix_Login__.CompilationFlags.EnableCurrentDirectoryWrapper")),
                                Then = new Sequence
                                {
                                    Activities = 
                                    {
                                        new Assign
                                        {
                                            // The value expression "____currentDirectory____" is
                                            // looked up by name and must match the Name of the
                                            // variable declared below. Restoring here, before
                                            // Rethrow, means any handler further up already sees
                                            // the original directory. The finally block then
                                            // writes the same saved value again, so on the error
                                            // path the directory is restored twice, both times to
                                            // the same value.
                                            To = new OutArgument<String>(new Microsoft.VisualBasic.Activities.VisualBasicReference<System.String>("System.Environment.CurrentDirectory")
                                            {
                                                Result = null, 
                                                DisplayName = "VisualBasicReference<String>"
                                            }),
                                            Value = new InArgument<String>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.String>("____currentDirectory____")),
                                            DisplayName = "Assign"
                                        }
                                    },
                                    DisplayName = "Sequence"
                                },
                                Else = null,
                                DisplayName = "If"
                            },
                            new Rethrow{DisplayName="Rethrow"}
                        },
                        DisplayName = "Sequence"
                    }
                }
            };
            // The saved working directory. It is declared on the outermost sequence, so the try,
            // catch and finally blocks can all reach it by name. VariableModifiers.None leaves it
            // writable, which the save step in the try block needs.
            var currentDirectory = new Variable<System.String>
            {
                Name = "____currentDirectory____",
                Modifiers = VariableModifiers.None
            };
            // The delegate that the application card invokes as its body. It declares one input
            // named WSSessionData, which the card passes in when it runs the body. Its Handler is
            // attached only later, after the typing sequence has been built.
            var browserBody = new ActivityAction<object>
            {
                Argument = new DelegateInArgument<object>{Name = "WSSessionData"}
            };
            // Locates the username field. SearchSteps includes the full selector and the fuzzy
            // selector: the full selector matches any text INPUT, and the fuzzy one adds a class
            // and an empty aaname and accepts matches down to FuzzyAccuracy 0.5. The rectangles
            // record the element's position on screen. DesignTimeRectangle (1073,478,150,25) lies
            // inside CvElementArea (1071,476,154,29) with a 2-pixel margin on each side, for
            // example 1071+154=1225 against 1073+150=1223. The scope selector ties the target to
            // the window that the card opens.
            var usernameTarget =new UiPath.UIAutomationNext.TargetAnchorable
            {
                CVScreenId = "9aaaecba-3d05-415f-9232-98faf9f5de97",
                ContentHash = "HR4C_1-emUqlLbft70E7Iw",
                CvElementArea = new System.Drawing.Rectangle(1071, 476, 154, 29),
                CvType = UiPath.UIAutomationNext.Models.CV.UIVisionCategoryType.Text,
                DesignTimeRectangle = new System.Drawing.Rectangle(1073, 478, 150, 25),
                DesignTimeScaleFactor = 1d,
                ElementType = UiPath.UIAutomationNext.Enums.UIElementType.Input,
                FriendlyName = "\'INPUT inputUsername\'",
                FullSelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<webctrl tag=\'INPUT\' type=\'text\' />", Result = null, DisplayName = "Literal<String>"}),
                FuzzySelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<webctrl tag=\'INPUT\' type=\'text\' class=\'input-text inputlabel\' aaname=\'\' />", Result = null, DisplayName = "Literal<String>"}),
                Guid = "0f827ecd-c42d-4acc-bf52-3ccc6b1316d6",
                ImageBase64 ="iVBORw0KGgoAAAANSUhEUgAAAJoAAAAdCAYAAABSSnV3AAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAJcEhZcwAADsMAAA7DAcdvqGQAAAQvSURBVHhe7ZtNTxNRFIZnJeVDjYBf/0X5EoGo/wEKlQD6P1y7cYELNyay0ISAmhDjFwhiDBgRRVBLQAGhVUKgZVHC8b63PeOd6bTpdBqM5LzJk869nbkz7X04M9NSq6yukw4LofqugijPRUMki4rGbCqbsqkqMV77cB9H1vF6vCav1894vYdBwJg4zuqWHjp96RqdvXJdg+VDJVo+3G9yLrwmS+OeVIV74t1iAC+JguAe330MwHGcHq/F63WbeL1/+cB+jjd3U21rH525nJYLjxCMcYh28+4gDT9/Q8Mv3tLDl1P0aHRaEHzzeGyK+u+P2JJBOls0SDYyPk0L36K0trZGGxsbFI/HBcE3yz9W6cXUHN0ZfKpFO3WpD6KFlWhhGlKV7Gt0kWKxGG1tbdHOzg4lEglB8A3cWV2P0+j0PNW09tCxCxGyQvW4fumkIXW6RCWDZLu7u5RKpWhvb08QfAN3EskkvZqJqmtCnDHDZJWr0yYYVtdkOF3CRqy4v79PEkkxgTtwaGJ2iULKLWDxnchDdRGH8ytKH6yUSIIEDr3+uKyLGLAqGroIiGiSUsYWLVPIrMrGCIFCRLvRfy+zJJHkD4vGhUxXNBFNUuqwaFWZQubr1AnRnk2+czD5fi7zrETyN6ZoIH3XWeDNAItmBu31X5uZlkSSDot2tCmisUJ1YXX7GS5KtO3kri0awDLDbQ73IaiCaPMj939YWNRtEP2xpvtyjWuuy+E24ErL63H4mDF+vrEkwVIS0UwwSQhP2nr8t6PN0c+pPkww9+8Yopr9CPfnGhfbmqKbwbrox/O8DxbX3E8hY0mKC4tW1dilscrOdRAo9tT5RlUOszpg0hBuc3gSo99XHdd13D/75W9VYfyMi5iVCWwn0tugn/eJRxwDkm8sSbCwaJW42cRdZ2DRZtITx5PGk2u3XdUC6/IYjn4llSkgJ9e4HN4eMkF6xK5omW3MqmZum2ssSfCwaBX1nZqiRHODuIVA+HnIiEeeRAiFNlcg7uf1AEvnHpfbHN5+PZ7uBxCO+zm8L65mSK6xJMHDotnfDPgVrdSRyT2csUU7H9YcuGh8umS8TpeS/z+BRJNICo2IJjmQsGi4Echco7Ur0dpFNElJw6JVNnRqHKLFYiKapDRJpdKiVSnJgHVESQbwy5XF7yvyH7aSwIE7m9tJmvykKpo6dQJbtFsDj+jl9Gda+RmnpLozlN8MCMWQUvzaStDUl1UaeDKZLRq4/eCJkm2exmaiND67RBOq9AmCX1DJIBl/K6C/GTBFE0pDSN3F46/4eFOEqpu7qeZit348ceGqXj7Z2kOn2nrpdFufDdonW3uptqXHsf7Rxi798YDXfg4C/lQiF3itJvxxhgP8CsprcME/eNPxl3tMycVCASwDiOMlmFsuUzBMnNe+/jVu2dy45Qud66A/OitoZ31H+Y8AAAAASUVORK5CYII=",
                InformativeScreenshot = "81e408ebb61a8e4938e6c039423dd8f8.png",
                Reference = "8aBq9xk7Q0yjC7slCcBkhw/CPnaQSPomEqg6JYrFDmrTw",
                ScopeSelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<html app=\'firefox.exe\' title=\'Calmelor\' />", Result = null, DisplayName = "Literal<String>"}),
                SearchSteps = UiPath.UIAutomationNext.Enums.TargetSearchSteps.FullSelector | UiPath.UIAutomationNext.Enums.TargetSearchSteps.FuzzySelector,
                Version = UiPath.UIAutomationNext.Enums.NTargetVersion.V2,
                Visibility = UiPath.UIAutomationNext.Enums.NElementVisibility.Interactive,
                IsResponsive = false,
                SelectionStrategy = UiPath.UIAutomationNext.Enums.SelectorStrategy.AllSelectors,
                PositioningType = UiPath.UIAutomationNext.Enums.NPositioningMatchType.Off,
                TargetType = UiPath.UIAutomationNext.Enums.TargetType.UI,
                FuzzyAccuracy = 0.5,
                FuzzyMatches = 100,
                IsNativeTextCaseSensitive = false,
                Accuracy = 0.8
            };
            // Locates the password field in the same way as the username target, but the full
            // selector asks for type='password' instead of 'text', so the two targets do not
            // resolve to the same input. Its rectangles sit to the right of the username field's:
            // CvElementArea starts at x=1230, just past the username field's right edge at 1225,
            // and again encloses DesignTimeRectangle with a margin of 1 or 2 pixels. It shares
            // CVScreenId and the scope selector with the other two targets.
            var passwordTarget =new UiPath.UIAutomationNext.TargetAnchorable
            {
                CVScreenId = "9aaaecba-3d05-415f-9232-98faf9f5de97",
                ContentHash = "awOvZLn2iU-CvBFMc_oaww",
                CvElementArea = new System.Drawing.Rectangle(1230, 476, 153, 29),
                CvType = UiPath.UIAutomationNext.Models.CV.UIVisionCategoryType.Text,
                DesignTimeRectangle = new System.Drawing.Rectangle(1232, 478, 150, 25),
                DesignTimeScaleFactor = 1d,
                ElementType = UiPath.UIAutomationNext.Enums.UIElementType.Input,
                FriendlyName = "\'INPUT inputPassword\'",
                FullSelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<webctrl tag=\'INPUT\' type=\'password\' />", Result = null, DisplayName = "Literal<String>"}),
                FuzzySelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<webctrl tag=\'INPUT\' type=\'password\' class=\'input-text inputlabel\' aaname=\'\' />", Result = null, DisplayName = "Literal<String>"}),
                Guid = "80b787a9-82fb-4518-881d-84a75d4a0e54",
                ImageBase64 ="iVBORw0KGgoAAAANSUhEUgAAAJoAAAAdCAYAAABSSnV3AAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAJcEhZcwAADsMAAA7DAcdvqGQAAANySURBVHhe7ZtZT1NBGIbPlVDKolIQ8a8oq1JZ/A3ILgV/jFfGRO9MNDEaI6AxmMgiiDHtBcEFlxJQQGmNaaTlooTP753D4HBaiQcGvPne5Em6zvp0zpme1qlqHaTKlgiFwv1Udr6XAnXdVFDTKexBoLaLihu6qbSxl040XaFyHrtQOKLGEeNZ3XaVqi8Z4P42p9s8z/PtUy0DFLoYUeWc5PI0mBOUC3Af9ZU09FBRfbciyG0AaIsGz+9FaaOmV4E51xy/0OcL9B14HzfLdOvpIQcdQAMxePkGVdgbjBsm27Z0kAxlueUx/FhFs4tXPH+C5UrmFeUg7BbMlQz1O4WGYNduP6Sh569oaOw1DY9HaWQiJgi+eTwZpRv3nuxIhg+CY0r2dCpGHz7HaXV1ldbW1iiZTAqCb5a+rtBY9B3devBMSYYVn0XrYNE66BGvZJ/iC5RIJCiVStH6+jql02lB8A3cWfmepInYvJKsqL7LEI0Pl1jJINnGxgZls1na3NwUBN/AnXQmQy9m40qyQB1EO8eiMUN8TobDJWzEC7e2tkgi2U/gDhyanltUm6UAn5o5hThHY9GG+SQOx1csfbBSIjlI4NDLN0tKMjimRAMimsRmtGjaLwfGARFNYjNaNH1q5qhjKCOiSWwmR7QgLmfwrkBEk9hMjmjFLBoQ0SQ2o0UrbXD9ckrUDVnRJHajRQuF+6i8qc8VDYhoEpvRolW1RKiyOcKi8bIGRDSJzWjRzrQNKpxi3ggAEU1iM1q06tYBhRNkyYCIJrEZLVqIz88qwv3kFNV2EhDRJDajRSs4e5kC6gtbuTIgOYSYogEHtgERTWIzIprkSJIrWg2LxohoEpv5I1q7gjcDHbwZcEVLJEQ0iZ1ksx7Rgtu7TvxzZeHLsvzCVnLgwJ2fvzI083aJjrFkQIkGrt8dofHYe1r+lqRMRv4zIOyPLPMjlaboxxW6MzqTKxq4eX+UZZunydk4Tc0t0jQvfYLgF6xkpmRKNBw2Tdn2g/7S1y/5ygL6sti/4n2/WYfe7OjddSHvgP6Ges326/O1L1/dJiX1LvhpjEmZRbxloz5dv27nTr+NPuvdHzAFOCp2dp3m5OQb5P3gLTMf+d4HzAn0g7ccsy7dVz0Bu/CMg1lGvnpMtGCHKZm3XF2fboPZV91H/QH6n4K5tNNvZ7jtYwg9YAoAAAAASUVORK5CYII=",
                InformativeScreenshot = "b2d8678332980ace3b7fbb20f34da56c.png",
                Reference = "8aBq9xk7Q0yjC7slCcBkhw/v4_XUNbVjEazOquH6GLP3Q",
                ScopeSelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<html app=\'firefox.exe\' title=\'Calmelor\' />", Result = null, DisplayName = "Literal<String>"}),
                SearchSteps = UiPath.UIAutomationNext.Enums.TargetSearchSteps.FullSelector | UiPath.UIAutomationNext.Enums.TargetSearchSteps.FuzzySelector,
                Version = UiPath.UIAutomationNext.Enums.NTargetVersion.V2,
                Visibility = UiPath.UIAutomationNext.Enums.NElementVisibility.Interactive,
                IsResponsive = false,
                SelectionStrategy = UiPath.UIAutomationNext.Enums.SelectorStrategy.AllSelectors,
                PositioningType = UiPath.UIAutomationNext.Enums.NPositioningMatchType.Off,
                TargetType = UiPath.UIAutomationNext.Enums.TargetType.UI,
                FuzzyAccuracy = 0.5,
                FuzzyMatches = 100,
                IsNativeTextCaseSensitive = false,
                Accuracy = 0.8
            };
            // Locates the login button, which is matched as a SPAN whose accessible name is
            // 'Login'. The fuzzy selector also checks the text 'Login'. Unlike the two input
            // targets it carries a text area and the literal text "LOGIN". CvTextArea
            // (1430,483,35,11) spans x 1430–1465 and y 483–494, which lies inside
            // DesignTimeRectangle's x 1391–1491 and y 474–504. The control type is Button and the
            // CV category is Icon, where the two inputs use Text.
            var loginTarget =new UiPath.UIAutomationNext.TargetAnchorable
            {
                CVScreenId = "9aaaecba-3d05-415f-9232-98faf9f5de97",
                ContentHash = "bPgo1RDShEWA0gzKLDPpEA",
                CvElementArea = new System.Drawing.Rectangle(1391, 473, 112, 31),
                CvType = UiPath.UIAutomationNext.Models.CV.UIVisionCategoryType.Icon,
                DesignTimeRectangle = new System.Drawing.Rectangle(1391, 474, 100, 30),
                DesignTimeScaleFactor = 1d,
                ElementType = UiPath.UIAutomationNext.Enums.UIElementType.Button,
                FriendlyName = "\'Login\'",
                FullSelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<webctrl aaname=\'Login\' tag=\'SPAN\' />", Result = null, DisplayName = "Literal<String>"}),
                FuzzySelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<webctrl aaname=\'Login\' tag=\'SPAN\' type=\'\' class=\'\' check:text=\'Login\' />", Result = null, DisplayName = "Literal<String>"}),
                Guid = "ebaa00d4-a481-494c-a282-c745bfa56af2",
                ImageBase64 ="iVBORw0KGgoAAAANSUhEUgAAAGgAAAAiCAYAAACz35yrAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAJcEhZcwAADsMAAA7DAcdvqGQAAAW2SURBVGhD7ZpbTBRXHIfnqWJtTWwbm9a+gcCCiBWD0FRttTejICB3jSAg4iJ32IXaQtOLbUWlpsYHTFobU2sL7oPES8SoEEzsqrRaG0GkCMKKoIvLTY0Pv/7PmZnt7MXYhzo7aWaTL3vm/M45hPlyzpwzWWH6slxMX7aB8/zSDXhuaQ5nGvHs2yJT3yKWZHP8JKYsztJRARIkipHlPEmMLkddBKUYWQ4TM42+Z8UUICCxDLOTRAISS3VUwinI26yZudyIwKRyBCZXICjFxL91fIOgnDVsKXtlxWYeBJOY4BQzgtjsiS+C/6p8+Mdsgv/KPB0VEbgYSQ6fOUxOqhnBzGBCMZZkVWGf5TiudHZjcvKBzn/MhMT4xH2vCPImgM0ip5yUCgTEF8K0Yy/GJiZ1VGJ0fBKOsQkXBHln9lpsEYIkQWzmVNTuhWOUGumoyohjHPZ7Y05IENstrKddWjl/7rBnzpL1lbA7qIGOTxi2O5wITA7DOXtoaav/pcmlkY66DN0dweCwnSNMWUSCCC6Idm0BsUb8ca0Ht++M6PiIwTt2DNy+w/EQ5B+TB9vQXR0f02cb4ngKWrkR/YPDOj6mp3+QoxBkgkES1DdA9jTHSaSHJUEoOeklU+ROtuEHl/wyauKUeTFqrFJm2cbr0i1Utu5HBMvlv8MzRVuV6O61cbwKukHmtMcZZLEbV3nGS3ZClLPFCvlzdAuT8DX28fwSqpmcRAu6pLzruzJ+46t/pfxIHReUdYTK7T8jio0Vtl3sy7MyfNXOxlGPaz39HK+CunsHNMhpSdBpz6yhlm5iOeo6Rpx1wx0WRFP7dQ0sZ7OA8u5xDEj5wOgj0vQI9wbpukkS1ETlCwe5oGg6bvC+PCvDlxfEfmpx9Xovx6sg2Z62+EeQe9a8m82Gb9BgU9TbWpFD7Rfuvug9V9K0UxJE5fOioJy9jVhYfkzKyrD1vFufp8yVzh6OMJUOqn50DjLQIdWQauKCOrr7NMgpUZD5lEfWsocJ2IkDLvVi+6g9l9zyC6iKZUuYSPJBqjssCTpMZetPXFDW0VEcNpeg6ltR0BdWeVx1uHS1myO88G4uZhDz1lYhnDDEGdF+pUuDNCOT3VRzs0fWyZehUtQ0K+qb9yOS2mc33XTLb2LoIa1uN8QlMNNCdZYdXBAvtx3AQqncd7wOC+JLuaDP2qRxVUaY+YERL72fh4h1H2FB5seYu7oA5y93apAToiDTCc+svxW5LIuth4XXtaGUz5JdaOhneRfqkpR5Jyy1JaKUQ3R9SBLEyq0/ioJYmcbNZuOSoE9bxX5qI8xauRmvrshHVFY1onNqMD+5COd+u6pBJEFuhH3eStktjMAqSnKyC0cxjr943xu49aAfdYnKnKBd30gf5Y2SoEYqt0iCWJnGbeC7QRLUwq7VhwtiRGfX4I0NnyAitRhnL/6pQWyw8w2y6+f+7Z7H5GO47tK/B7YHUiR/HDYx6x3jl/ZeKnfcxX25TNl1B0sewtYhj6MuAlve2DIXSctbVHY15qcUo9V6WUcjCH60xZ5KhKaZEJZeidCEAhw63oLT537X0QDClDczwTAkVyCEzkFB8YUw19bj5Nl2HQ3gFBScXM4FGegEHZle4rWxjvqQoAwSlIGXlxtJkImoQHBCEdaUb/XaQUddnIL8FmVwOVwSLXeBcQVYU6FL8jXCMyRHZsY7uQhJZe/kCJIURDOJLXfm7fX4vvGY1wF0ni4ughgvvrcRIWn0LGKS2HJHz6TAhELMjjUiICYP/jEb/zew/2c2ESgTK7FqE4KI4Dgjf/VliM93EpqQjzmM1ZsRRsxNLOCEJzEKEZ4sMo8O/K8T81PcoHMmIyLt3+EhiMFmEntxGpJKouQZpfNE2CZLSaiCOamVmJMmwo4z7sxNr+KEr6nCvLUfOvEqiOG3OJNvHNgPuUNpRun4hscK0tEGuiBNk4G/AYdyVkNponBjAAAAAElFTkSuQmCC",
                InformativeScreenshot = "133ce1e8c243f9a58d9798f8b0037078.png",
                Reference = "8aBq9xk7Q0yjC7slCcBkhw/H2SUj0mLjkiFsfQ2yXqMNQ",
                ScopeSelectorArgument = new InArgument<System.String>(new Literal<System.String>{Value = "<html app=\'firefox.exe\' title=\'Calmelor\' />", Result = null, DisplayName = "Literal<String>"}),
                SearchSteps = UiPath.UIAutomationNext.Enums.TargetSearchSteps.FullSelector | UiPath.UIAutomationNext.Enums.TargetSearchSteps.FuzzySelector,
                Version = UiPath.UIAutomationNext.Enums.NTargetVersion.V2,
                Visibility = UiPath.UIAutomationNext.Enums.NElementVisibility.Interactive,
                CvTextArea = new System.Drawing.Rectangle(1430, 483, 35, 11),
                CvTextArgument = new InArgument<System.String>(new Literal<System.String>{Value = "LOGIN", Result = null, DisplayName = "Literal<String>"}),
                IsResponsive = false,
                SelectionStrategy = UiPath.UIAutomationNext.Enums.SelectorStrategy.AllSelectors,
                PositioningType = UiPath.UIAutomationNext.Enums.NPositioningMatchType.Off,
                TargetType = UiPath.UIAutomationNext.Enums.TargetType.UI,
                FuzzyAccuracy = 0.5,
                FuzzyMatches = 100,
                IsNativeTextCaseSensitive = false,
                Accuracy = 0.8
            };
            // Filled by Get Credential and read by the first Type Into step through the expression
            // "Username", so its Name has to stay exactly "Username". It belongs to the typing
            // sequence, so it exists only while the card body runs and never reaches the caller.
            var username = new Variable<System.String>
            {
                Name = "Username",
                Modifiers = VariableModifiers.None
            };
            // Stored as a SecureString, so the password is passed to the second Type Into step
            // through SecureText and never as plain text. The Get Credential step writes it
            // through the reference "Password", which has to match this Name.
            var password = new Variable<System.Security.SecureString>
            {
                Name = "Password",
                Modifiers = VariableModifiers.None
            };
            // The card's body, whose steps run strictly in order. First the credential asset is
            // read, then the username field and the password field are filled, and then the login
            // button is clicked. Typing before the variables are filled would enter null values,
            // so the credential step has to stay first. If any step throws, the remaining steps
            // are skipped and the exception leaves the card and reaches the outer catch handler.
            var doSequence = new Sequence
            {
                Activities = 
                {
                    (System.Activities.Activity)Init(new UiPath.Core.Activities.GetRobotCredential
                    {
                        TimeoutMS = null,
                        AssetName = new InArgument<System.String>(new Literal<System.String>{Value = "ElvoTix_Credential", Result = null, DisplayName = "Literal<String>"}),
                        CacheStrategy = UiPath.Core.Activities.CacheStrategyEnum.None,
                        DisplayName = "Get Credential",
                        FolderPath = new InArgument<System.String>(new Literal<System.String>{Value= "Default - Modern", Result = null, DisplayName = "Literal<String>"}),
                        Password = new OutArgument<System.Security.SecureString>(new Microsoft.VisualBasic.Activities.VisualBasicReference<System.Security.SecureString>("Password")
                        {
                            Result = null, 
                            DisplayName = "VisualBasicReference<SecureString>"
                        }),
                        Username = new OutArgument<System.String>(new Microsoft.VisualBasic.Activities.VisualBasicReference<System.String>("Username")
                        {
                            Result = null, 
                            DisplayName = "VisualBasicReference<String>"
                        })
                    }, "GetRobotCredential_4"),
                    (System.Activities.Activity)Init(new UiPath.UIAutomationNext.Activities.NTypeInto
                    {
                        ActivateBefore = new InArgument<System.Boolean>(new Literal<System.Boolean>{Value = true, Result = null, DisplayName = "Literal<Boolean>"}),
                        ClickBeforeMode = new InArgument<UiPath.UIAutomationNext.Enums.NClickMode>(new Literal<UiPath.UIAutomationNext.Enums.NClickMode>
                        {
                            Value = UiPath.UIAutomationNext.Enums.NClickMode.Single, 
                            Result = null, 
                            DisplayName = "Literal<NClickMode>"
                        }),
                        DisplayName = "Type Into \'INPUT inputUsername\'",
                        EmptyFieldMode = new InArgument<UiPath.UIAutomationNext.Enums.NEmptyFieldMode>(new Literal<UiPath.UIAutomationNext.Enums.NEmptyFieldMode>
                        {
                            Value = UiPath.UIAutomationNext.Enums.NEmptyFieldMode.SingleLine, 
                            Result = null, 
                            DisplayName = "Literal<NEmptyFieldMode>"
                        }),
                        ScopeIdentifier = "0899fb95-b31e-4cb4-a245-2a7979905f36",
                        Text = new InArgument<System.String>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.String>("Username")),
                        Version = UiPath.UIAutomationNext.Enums.NActivityVersion.V3,
                        Target = usernameTarget,
                        SecureText = null,
                        DelayBetweenKeys = null,
                        DeselectAfter = null,
                        IsPassword = false,
                        VerifyOptions = null,
                        AlterIfDisabled = null,
                        InteractionMode = UiPath.UIAutomationNext.Enums.NChildInteractionMode.SameAsCard,
                        Timeout = null,
                        DelayAfter = null,
                        DelayBefore = null,
                        ContinueOnError = null,
                        InUiElement = null,
                        OutUiElement = null,
                        InScope = null
                    }, "NTypeInto_1"),
                    (System.Activities.Activity)Init(new UiPath.UIAutomationNext.Activities.NTypeInto
                    {
                        ActivateBefore = new InArgument<System.Boolean>(new Literal<System.Boolean>{Value = true, Result = null, DisplayName = "Literal<Boolean>"}),
                        ClickBeforeMode = new InArgument<UiPath.UIAutomationNext.Enums.NClickMode>(new Literal<UiPath.UIAutomationNext.Enums.NClickMode>
                        {
                            Value = UiPath.UIAutomationNext.Enums.NClickMode.Single, 
                            Result = null, 
                            DisplayName = "Literal<NClickMode>"
                        }),
                        DisplayName = "Type Into \'INPUT inputPassword\'",
                        EmptyFieldMode = new InArgument<UiPath.UIAutomationNext.Enums.NEmptyFieldMode>(new Literal<UiPath.UIAutomationNext.Enums.NEmptyFieldMode>
                        {
                            Value = UiPath.UIAutomationNext.Enums.NEmptyFieldMode.SingleLine, 
                            Result = null, 
                            DisplayName = "Literal<NEmptyFieldMode>"
                        }),
                        ScopeIdentifier = "0899fb95-b31e-4cb4-a245-2a7979905f36",
                        Text = null,
                        Version = UiPath.UIAutomationNext.Enums.NActivityVersion.V3,
                        Target = passwordTarget,
                        SecureText = new InArgument<System.Security.SecureString>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.Security.SecureString>("Password")),
                        DelayBetweenKeys = null,
                        DeselectAfter = null,
                        IsPassword = false,
                        VerifyOptions = null,
                        AlterIfDisabled = null,
                        InteractionMode = UiPath.UIAutomationNext.Enums.NChildInteractionMode.SameAsCard,
                        Timeout = null,
                        DelayAfter = null,
                        DelayBefore = null,
                        ContinueOnError = null,
                        InUiElement = null,
                        OutUiElement = null,
                        InScope = null
                    }, "NTypeInto_2"),
                    (System.Activities.Activity)Init(new UiPath.UIAutomationNext.Activities.NClick
                    {
                        ActivateBefore = new InArgument<System.Boolean>(new Literal<System.Boolean>{Value = true, Result = null, DisplayName = "Literal<Boolean>"}),
                        ClickType = new InArgument<UiPath.UIAutomationNext.Enums.NClickType>(new Literal<UiPath.UIAutomationNext.Enums.NClickType>
                        {
                            Value = UiPath.UIAutomationNext.Enums.NClickType.Single, 
                            Result = null, 
                            DisplayName = "Literal<NClickType>"
                        }),
                        DisplayName = "Click \'Login\'",
                        KeyModifiers = new InArgument<UiPath.UIAutomationNext.Enums.NKeyModifiers>(new Literal<UiPath.UIAutomationNext.Enums.NKeyModifiers>
                        {
                            Value = UiPath.UIAutomationNext.Enums.NKeyModifiers.None, 
                            Result = null, 
                            DisplayName = "Literal<NKeyModifiers>"
                        }),
                        MouseButton = new InArgument<UiPath.UIAutomationNext.Enums.NMouseButton>(new Literal<UiPath.UIAutomationNext.Enums.NMouseButton>
                        {
                            Value = UiPath.UIAutomationNext.Enums.NMouseButton.Left, 
                            Result = null, 
                            DisplayName = "Literal<NMouseButton>"
                        }),
                        ScopeIdentifier = "0899fb95-b31e-4cb4-a245-2a7979905f36",
                        Version = UiPath.UIAutomationNext.Enums.NActivityVersion.V3,
                        Target = loginTarget,
                        CursorMotionType = null,
                        VerifyOptions = null,
                        AlterIfDisabled = null,
                        InteractionMode = UiPath.UIAutomationNext.Enums.NChildInteractionMode.SameAsCard,
                        Timeout = null,
                        DelayAfter = null,
                        DelayBefore = null,
                        ContinueOnError = null,
                        InUiElement = null,
                        OutUiElement = null,
                        InScope = null
                    }, "NClick_1")
                },
                Variables = 
                {
                    username,
                    password
                },
                DisplayName = "Do"
            };
            // Init returns object, so the cast restores the Sequence type that Handler requires.
            // The handler is attached here, after doSequence is complete, and before the card that
            // uses browserBody is constructed.
            browserBody.Handler = (Sequence)Init(doSequence, "Sequence_3");
            browserBody.DisplayName = "ActivityAction`1";
            // The selector and Title both use the title 'Calmelor' and must stay equal to the
            // scope selectors of the three targets. Because IsExactTitleEnabled is false, the
            // title does not have to match exactly. An all-zero Area leaves the window's position
            // and size to the card, which maximises it.
            var browser =new UiPath.UIAutomationNext.TargetApp
            {
                Area =new System.Drawing.Rectangle(0,0,0,0),
                BrowserType = UiPath.UIAutomationNext.Enums.NBrowserType.Firefox,
                IconBase64 ="AAABAAEAICAAAAEAIAAoEQAAFgAAACgAAAAgAAAAQAAAAAEAIAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAMAAAAGAQIIFwcNMEkaLKeXGy+zfQMFFA4AAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAEER92ZR00w6QJDztYAgQPIAAAAAgAAAAEAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAHAAAADwYMLEMXLJ2mI0Hv7yZH//8cM7exAgQPFwAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAkQHm6RJkj//yVF+PgaMK24CRJCVwABBBQAAAAIAAAAAQAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAABAAAACAAAABgQH2t0IUDf5yVJ//8kRvT/JEj7/xkyrrQCBAwdAAAAAQAAAAAAAAAAAAAAAAAAAAAAAAAAAAAADxAfao8lSf3/I0bz/yVJ/f8jRe/0EyaFkAAAACUAAAAJAAAAAQAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAYBAQQfFCmIkiRK+P4kS/j/I0jv/yNI7/8kS/r/GTSutAIEDB0AAAABAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAPECBqjyVM/f8jSPD/I0jv/yRK9f8mTP//FzChsgIEDS4AAAAIAAAAAQAAAAAAAAAAAAAAAAAAAAAAAAAGAAEDGxQsi5YkT/v+I0zz/yNL7/8jS/D/I0vw/yRO+/8ZNq60AgQMHQAAAAEAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA8QImqPJVD+/yNL8v8jS/D/I0vv/yNL8f8lUP//GTWouAEDCSoAAAAIAAAAAQAAAAAAAAAAAAAABAAAABEQJXF+JFL6/yNP9P8jTu//I07w/yNO8P8jTvD/JFH8/xk5srQCBA0cAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAADRAjbZElU///I07x/yNO8P8jTvD/I07v/yNO8P8mU///FjGWowAAABsAAAAGAAAAAAAAAAEAAAAKBxEyTCBN5e4jU/j/IlHv/yJR8P8iUfD/IlHw/yJR8P8lWP//Gz+8rAIFDhQAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAHECZyiSVa//8iUvP/IlHw/yJR8P8iUfD/IlHw/yJS8/8jVPj9DiFicAAAAA0AAAACAAAABAABAx8YPKu4JFn//yJU8P8iVPD/IlTw/yJU8P8iVfH/JFn8/xtCvMcJFj9LAAEDCQAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAUGDSU1GDyrrSNX+f8jVvT/IlTw/yJU8P8iVPD/IlTw/yRY/P8dR8rXBAkaNAAAAAUAAAAHCxxMXSJX8vMjWvb/Ilfx/yJX8f8iV/H/Ilfy/yNc/f8YPaiyAwcUMAAAAAkAAAADAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAgAAAAcBBAshEi+CkyNa9/8iWPT/Ilfx/yJX8f8iV/H/Iljy/yRd//8PJ2uFAAAADAAAABUVNpKmJGD//yJa8v8iWvH/Ilrx/yJa8f8kX/7/GkO0wwIFDC8AAAAJAAAAAgAAAAAAAAAAAAAAAQAAAAEAAAAAAAAAAQAAAAAAAAAAAAAAAQAAAAgAAQIeFTeSoiRf//8iW/L/Ilrx/yJa8f8iWvH/JF78/xxKxsYDCBYoBQ0iNB5V29ciYPn/Il7x/yJe8f8iXvH/ImD4/yBY5OkIFTZSAAAACgAAAAEAAAAAAAAAAgAAAAgAAAANAQMIHwIFDCIAAAARAAAACQAAAAMAAAAAAAAAAAAAAAcDCBY1G0q/0SNi/v8iXvH/Il7x/yJe8f8iYPX/Il3y8wcSL1IHEzBWIWH09yFi9f8hYfL/IWHy/yFh8/8jZv//FDmPpQAAABgAAAADAAAAAAAAAAIAAAAJAwscLhQ6kZAaTcHPG07D1RdBoqIGDydAAAAACwAAAAIAAAAAAAAAAgAAAA0PLW9/ImT7/yFi9P8hYfL/IWHy/yFh8/8iZPr/DyprfA0mXXQiZvr/IWT0/yFj8v8hY/L/IWT1/yFj8/gMJFlkAAAACQAAAAAAAAAAAAAABwMKFy0aUcXEI2n//yJo/v8iZ/z/I2n//x5a290GESpFAAAACQAAAAAAAAAAAAAABwQOIUEeWtnpImb5/yFj8v8hY/L/IWPy/yJm+v8WRaebEjmGhiJq+f8hZ/P/IWfy/yFn8v8iavj/Hl3Z6gUPJEEAAAAHAAAAAAAAAAEAAAAMEzqJhiJs//8hZvP/IWby/yFm8v8hZ/L/I23//xhKrrEAAAAWAAAAAgAAAAAAAAAFAAAAJhlPu8sjbPz/IWfy/yFn8v8hZ/L/Imr5/xpQvK0TQJGMIW36/yBq8/8gavP/IGrz/yFu/P8bWMndAQMGMgAAAAYAAAAAAAAAAgAAABYZULa9Im///yBq8/8gavP/IGrz/yBq8/8hbfv/HFzT4gQLGS0AAAABAAAAAAAAAAQAAAAdF02wuCJv/v8gavP/IGrz/yBq8/8hbfr/GlTCshI8hoYhcfr/IG30/yBt8/8gbfP/IXH8/xtczuEBBQ01AAAABQAAAAAAAAACAAAAExdQsrIic///IGzy/yBt8/8gbfP/IGzz/yFx/f8bXM3aAgYNJwAAAAIAAAAAAAAABAAAAB8XULO7InL+/yBt8/8gbfP/IG3z/yFw+v8ZVLysDClZcyFz+/8gcfT/IHDz/yBw8/8hc/n/Hmjj7wcYNUkAAAAHAAAAAAAAAAEAAAAKDSxfZyFz+v4hcvj/IHDz/yBw8/8gcfX/Inb//xNCkJAAAAAQAAAAAgAAAAAAAAAGAAAALRpaw9Uidf3/IHDz/yBw8/8gcPP/IXP7/xZMpJkGFzFUIXT19SF19/8gc/P/IHPz/yB09f8hd/v9DjNrdwAAAAsAAAAAAAAAAAAAAAUAAQIZEkCJjh9y8vcief//Inn//yF1+P4XU7GuAgoVJwAAAAcAAAAAAAAAAAAAAAgIHT1RHm3n8iF1+P8gc/P/IHPz/yBz9P8hd/z/DjFnegQQITEdatvUIXr8/yB29P8gdvT/IHb0/yJ9//8WUam+AAECJAAAAAQAAAAAAAAAAAAAAAYAAAAWCB4+UBNIlosUSpqRDCxbYAEDBR4AAAAIAAAAAQAAAAAAAAADAAAAFBJCiZoiff//IHf1/yB29P8gdvT/IXj5/yB39PIGFy9OAAAAFBJFi6Ehgv//H3n1/x959P8fefT/IHv4/yB8+foMLl10AAAADwAAAAQAAAAAAAAAAAAAAAQAAAAHAAAACAAAAAkAAAAHAAAABQAAAAAAAAAAAAAAAgAAAAsHGjRSHnHk6CB9/P8fefT/H3n0/x959P8hf///GWDCwwIKFCYAAAAFCSVIWB978vAgf/r/H3z0/x989P8ffPP/IID8/xxx3uMFFitSAAAADgAAAAQAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAIAAAAKAggQOBlhv8oggv//H3z0/x989P8ffPT/H333/yGD//8NNWl+AAAACwAAAAMAAAAbFVaksSKH//8ff/X/H3/1/x9/9f8ff/T/IYX//xxw194IIkBeAQIDFgAAAAUAAAADAAAAAQAAAAAAAAAAAAAAAAAAAAIAAAAFAAAAEAQPHkcYY77FIYb//x9/9f8ff/X/H3/1/x9/9f8ghv//GmvO0wMOGy4AAAAEAAAAAQAAAAoGGS9GHXrm6CCG/f8fgvT/H4L1/x+C9f8fgvX/IIf//x+A8PESSouYBxsyRAAAABsAAAAOAAAACwAAAAsAAAAOAAAAGAQTIzgPP3WEHXfg4iCI//8fg/b/H4L1/x+C9f8fgvX/H4T6/x+D9/sLLVZoAAAADQAAAAIAAAAAAAAABAAAAA8LM111H4j7/B+J+/8ehfT/HoX1/x6F9f8ehfT/Hoj6/yCN//8cfeTpFV2quRFNjI0OP3J2DT5wdBBKhYcUWaOvG3bZ4iCL//wfivz/HoX0/x6F9f8ehfX/HoX1/x6G9/8gjf//ElCTmgAAABgAAAAGAAAAAAAAAAAAAAAAAAAABQABAhcQSIKOII79/R+N/P8eiPX/Hoj1/x6I9f8eiPX/Hon3/x+M/P8fj///II7//x6L/P8ei/v/II7+/yCP//8fjf3/Hon4/x6I9f8eiPX/Hoj1/x6I9f8eivn/IJH//xVgrrABBwwlAAAABwAAAAAAAAAAAAAAAAAAAAAAAAAAAAAABwEFCRwPRn2IH477+R+Q/v8ei/b/Hoz2/x6L9v8ei/b/Hoz2/x6L9v8ejPb/Hoz3/x6M9/8ejPb/Hoz2/x6L9v8ei/b/Hov2/x6L9v8ei/X/H4/8/x+S//8UXqanAw0WKwAAAAgAAAABAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAABAAAABwAAABUJLExoG4Ph3iCX//8fk/z/Ho/3/x6P9v8ej/b/Ho/2/x6P9v8ej/b/Ho/2/x6P9v8ej/b/Ho/2/x6P9v8ej/b/HpL6/x+X//8diu7tD0h7hAIHDCAAAAAJAAAAAQAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAABAAAAA0FFiU6E1mWmxyK6ekfnP//Hpj//x6V/P8dk/n/HZL3/x2S9/8dkvb/HZL3/x2T+P8dlPv/Hpf//x+c//8dkfLyFWevsQYdMUsAAAASAAAABQAAAAEAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAgAAAAgAAAAUByI3Qw5Ke4sXd8fEHZLy6B6a/v0emv//Hpr//x6a//8emv//Hpr//x2U9u4ZgdXMEFGHmQgpRFEAAAAbAAAACgAAAAMAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAMAAAAEAAAADAMMFCMFGitCByU8YQxCa3kQU4eFEFOIhg1Gc3wHJ0BnBRssSQMRGykAAgMQAAAABQAAAAQAAAABAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8A////AP///wD///8AAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA==",
                InformativeScreenshot = "1c69849e4514ca8874492fc2f539e45f.png",
                Selector = new InArgument<System.String>(new Literal<System.String>{Value = "<html app=\'firefox.exe\' title=\'Calmelor\' />", Result = null, DisplayName = "Literal<String>"}),
                Title = "Calmelor",
                Url = new InArgument<System.String>(new Literal<System.String>{Value = "https://portal.example/isak/?module=user&page=Authentication&action=login", Result = null, DisplayName = "Literal<String>"}),
                ContentHash = "bGrPGGbUGkKPHbLrrF4YsQ",
                Reference = "8aBq9xk7Q0yjC7slCcBkhw/iWKEoO9lTk6nNGyOuvf1sQ",
                IsExactTitleEnabled = false
            };
            // The outermost activity and the one GetImplementation returns. It owns the
            // current-directory variable and holds a single TryCatch. The try block optionally
            // switches the directory and then runs the logged card, the catch block restores the
            // directory and rethrows, and the finally block restores it again. On success the
            // order is: save, switch, log enter, card, log exit, restore.
            var body = new Sequence
            {
                Activities = 
                {
                    new TryCatch
                    {
                        // Only this one handler is registered. Because it catches
                        // System.Exception, every failure from the try block passes through it,
                        // and because it ends in Rethrow, no failure is swallowed.
                        Catches = 
                        {
                            catchException
                        },
                        Try = new Sequence
                        {
                            Activities = 
                            {
                                new If
                                {
                                    // When the flag is true, the directory is saved before it is
                                    // changed; the two Assign steps must keep this order, or the
                                    // original value is lost. The second Assign sets the directory
                                    // to a "content" folder two levels above the folder of the
                                    // assembly holding this type. For example, an assembly in
                                    // X/lib/net/ gives Path.Combine("X/lib/net", "../../content"),
                                    // which points at X/content; the backslashes in
                                    // "..\..\content" are first replaced by the platform's
                                    // separator.
                                    Condition = new InArgument<System.Boolean>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.Boolean>("__TalbeBex.ElvoTix_Login__.CompilationFlags.EnableCurrentDirectoryWrapper")),
                                    Then = new Sequence
                                    {
                                        Activities = 
                                        {
                                            new Assign
                                            {
                                                // The variable is written through a direct
                                                // VariableReference instead of a text expression,
                                                // while the catch and finally blocks read it back by
                                                // the name "____currentDirectory____". Both forms
                                                // point at the same Variable object.
                                                To = new OutArgument<String>(new VariableReference<System.String>
                                                {
                                                    Variable = currentDirectory,
                                                    Result = null, 
                                                    DisplayName = "VariableReference<String>"
                                                }),
                                                Value = new InArgument<String>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.String>("System.Environment.CurrentDirectory")),
                                                DisplayName = "Assign"
                                            },
                                            new Assign
                                            {
                                                To = new OutArgument<String>(new Microsoft.VisualBasic.Activities.VisualBasicReference<System.String>("System.Environment.CurrentDirectory")
                                                {
                                                    Result = null, 
                                                    DisplayName = "VisualBasicReference<String>"
                                                }),
                                                Value = new InArgument<String>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.String>("System.IO.Path.Combine(new System.IO.FileInfo(System.Type.GetType(\"TalbeBex.ElvoTix_Login, ElvoTix.ActivitiesV2\").Assembly.Location).Directory.FullName, \"..\\..\\content\".Replace(\"\\\"C, System.IO.Path.DirectorySeparatorChar))")),
                                                DisplayName = "Assign"
                                            }
                                        },
                                        DisplayName = "Sequence"
                                    },
                                    Else = null,
                                    DisplayName = "If"
                                },
                                (System.Activities.Activity)Init(new Sequence
                                {
                                    Activities = 
                                    {
                                        (System.Activities.Activity)Init(new UiPath.Core.Activities.LogMessage
                                        {
                                            DisplayName = "Log Message",
                                            Level = new InArgument<UiPath.Core.Activities.LogLevel>(new Literal<UiPath.Core.Activities.LogLevel>
                                            {
                                                Value = UiPath.Core.Activities.LogLevel.Info, 
                                                Result = null, 
                                                DisplayName = "Literal<LogLevel>"
                                            }),
                                            Message = new InArgument<System.Object>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.Object>("\"Enter \'ElvoTix_Login\'\""))
                                        }, "LogMessage_1"),
                                        (System.Activities.Activity)Init(new UiPath.UIAutomationNext.Activities.NApplicationCard
                                        {
                                            AttachMode = UiPath.UIAutomationNext.Enums.NAppAttachMode.SingleWindow,
                                            DisplayName = "Firefox: Calmelor ElvoTix Login",
                                            CloseMode = null,
                                            IsIncognito = new InArgument<System.Boolean>(new Literal<System.Boolean>{Value = true, Result = null, DisplayName = "Literal<Boolean>"}),
                                            OutUiElement =new OutArgument<UiPath.Core.UiElement>(new Microsoft.VisualBasic.Activities.VisualBasicReference<UiPath.Core.UiElement>("out_Browser") {Result = null,DisplayName = "VisualBasicReference<UiElement>"}),
                                            ScopeGuid = "0899fb95-b31e-4cb4-a245-2a7979905f36",
                                            Version = UiPath.UIAutomationNext.Enums.NApplicationCardVersion.V2,
                                            WindowResize = UiPath.UIAutomationNext.Enums.NWindowResize.Maximize,
                                            InUiElement = null,
                                            InteractionMode = UiPath.UIAutomationNext.Enums.NInteractionMode.HardwareEvents,
                                            OpenMode = null,
                                            Body = browserBody,
                                            TargetApp = browser,
                                            OCREngine = null,
                                            ContinueOnError = null,
                                            Timeout = null,
                                            UserDataFolderMode = null,
                                            UserDataFolderPath = null,
                                            WebDriverMode = null,
                                            ConnectionId = null,
                                            ConnectionName = null,
                                            IsAuthenticationRequired = false
                                        }, "NApplicationCard_1"),
                                        (System.Activities.Activity)Init(new UiPath.Core.Activities.LogMessage
                                        {
                                            DisplayName = "Log Message",
                                            Level = new InArgument<UiPath.Core.Activities.LogLevel>(new Literal<UiPath.Core.Activities.LogLevel>
                                            {
                                                Value = UiPath.Core.Activities.LogLevel.Info, 
                                                Result = null, 
                                                DisplayName = "Literal<LogLevel>"
                                            }),
                                            Message = new InArgument<System.Object>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.Object>("\"Exit \'ElvoTix_Login\'\""))
                                        }, "LogMessage_2")
                                    },
                                    DisplayName = "ElvoTix_Login"
                                }, "Sequence_1")
                            },
                            DisplayName = "Sequence"
                        },
                        Finally = new If
                        {
                            Condition = new InArgument<System.Boolean>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.Boolean>("__TalbeBex.ElvoTix_Login__.CompilationFlags.EnableCurrentDirectoryWrapper")),
                            Then = new Sequence
                            {
                                Activities = 
                                {
                                    new Assign
                                    {
                                        // Runs whether the try block succeeded or threw, so the
                                        // process's current directory is put back to the value
                                        // saved before the card ran. When the flag is true but the
                                        // save step never ran because an exception came first, the
                                        // variable is still null and null is what gets written
                                        // back.
                                        To = new OutArgument<String>(new Microsoft.VisualBasic.Activities.VisualBasicReference<System.String>("System.Environment.CurrentDirectory")
                                        {
                                            Result = null, 
                                            DisplayName = "VisualBasicReference<String>"
                                        }),
                                        Value = new InArgument<String>(new Microsoft.VisualBasic.Activities.VisualBasicValue<System.String>("____currentDirectory____")),
                                        DisplayName = "Assign"
                                    }
                                },
                                DisplayName = "Sequence"
                            },
                            Else = null,
                            DisplayName = "If"
                        },
                        DisplayName = "TryCatch"
                    }
                },
                Variables = 
                {
                    currentDirectory
                },
                DisplayName = "Sequence"
            };
            // The sequence is returned to the runtime as the activity's implementation. None of
            // the objects built above are kept in fields except through IdRefDictionary, so a
            // later call builds a separate tree.
            return body;
        }

        /// <summary>
        /// Maps activity objects to the id strings passed to Init, such as "NTypeInto_1" or
        /// "Sequence_3". Keys are object references, so two separate but equal-looking activities
        /// get separate entries. GetImplementation replaces the whole dictionary on each call, so
        /// it only ever describes the most recently built tree.
        /// </summary>
        internal System.Collections.Generic.Dictionary<object, string> IdRefDictionary { get; set; }

        /// <summary>
        /// Records the id for a node and returns that same object, so calls can be nested inside
        /// collection initialisers. The caller then casts the result back to Activity or Sequence.
        /// </summary>
        private object Init(object node, string idRef)
        {
            // Dictionary.Add throws ArgumentException when the same node object is registered
            // twice within one build, so each node may pass through Init only once per
            // GetImplementation call.
            IdRefDictionary.Add(node, idRef);
            return node;
        }
    }
}
