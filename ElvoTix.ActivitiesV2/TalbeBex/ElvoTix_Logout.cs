/*
 * Defines a workflow activity that takes a browser element as input and attaches to that browser
 * window inside a Use Browser scope whose close mode is Always, logging on entry and on exit. The
 * constructor does not build child activities. It registers expression namespaces, assembly
 * references, a compiled-expression root and a factory, and the workflow runtime calls that
 * factory to get a Sequence that wraps a TryCatch. When the EnableCurrentDirectoryWrapper flag
 * evaluates true, the Try first saves the process current directory into a workflow variable and
 * switches it to a content folder next to the assembly; the Catch and the Finally put the saved
 * value back. As the tree is assembled, Init records each node it is given in IdRefDictionary.
 */
namespace TalbeBex
{
    using System;
    using System.Activities;
    using System.Activities.Expressions;
    using System.Activities.Statements;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.IO;
    using System.Net.Mail;
    using System.Reflection;
    using System.Windows.Markup;
    using System.Xml;
    using UiPath.Core;
    using UiPath.Core.Activities;
    using UiPath.UIAutomationNext.Activities;
    using UiPath.UIAutomationNext.Enums;
    using Microsoft.VisualBasic.Activities;
    
    
    /// <summary>
    /// Browsable, Category and DisplayName set how the activity is listed in a designer's toolbox
    /// and property grid.
    /// </summary>
    [System.ComponentModel.BrowsableAttribute(true)]
    [System.ComponentModel.CategoryAttribute("ElvoTix.ActivitiesV2")]
    [System.ComponentModel.DisplayNameAttribute("ElvoTix_Logout")]
    [System.ComponentModel.DescriptionAttribute("UPTF000000B4eyI8SGVscExpbms+a19fQmFja2luZ0ZpZWxkIjpudWxsLCI8SW5pdGlhbFRvb2x0aXA+a19fQmFja2luZ0ZpZWxkIjp" +
        "udWxsLCI8VG9vbHRpcD5rX19CYWNraW5nRmllbGQiOm51bGwsIjxWZXJzaW9uPmtfX0JhY2tpbmdGaWVsZCI6MX0=")]
    public class ElvoTix_Logout : System.Activities.Activity
    {
        /// <summary>
        /// Browser element that the Use Browser scope attaches to through its InUiElement
        /// expression, the VB text "in_Browser". The property must keep this name because that text
        /// finds it by name.
        /// </summary>
        [System.ComponentModel.CategoryAttribute("Input")]
        public InArgument<UiPath.Core.UiElement> in_Browser { get; set; }
        
        /// <summary>
        /// Registers the expression context and the implementation factory. The child tree is only
        /// built later, when the runtime calls GetImplementation.
        /// </summary>
        public ElvoTix_Logout()
        {
            // The argument is created with no expression, so it holds no value until a caller
            // binds one; an unbound argument evaluates to the type's default, null.
            this.in_Browser = new System.Activities.InArgument<UiPath.Core.UiElement>()
            {
                Expression = null,
            };
            // UnspecifiedEvaluationOrder lets the runtime evaluate this argument in any order
            // relative to other arguments.
            this.in_Browser.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            // Imports used to resolve the VB text expressions in the implementation, such as
            // "System.Environment.CurrentDirectory" or "in_Browser". If a namespace is removed
            // here, an expression that relies on it can fail to resolve.
            System.Activities.Expressions.TextExpression.SetNamespacesForImplementation(this, new System.Collections.Generic.List<string>(new string[] {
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
                        "System.Runtime.Serialization",
                        "UiPath.UIAutomationNext.Enums",
                        "UiPath.UIAutomationCore.Contracts",
                        "UiPath.UIAutomationNext.Activities",
                        "UiPath.Shared.Activities",
                        "UiPath.Platform.ObjectLibrary",
                        "System.Reflection"}));
            // Assemblies used to resolve those same expressions. Any type named in an expression,
            // for example System.IO.Path or FileInfo in the directory switch, must come from one
            // of these.
            System.Activities.Expressions.TextExpression.SetReferencesForImplementation(this, new System.Collections.Generic.List<System.Activities.Expressions.AssemblyReference>(new System.Activities.Expressions.AssemblyReference[] {
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("Microsoft.VisualBasic") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("mscorlib") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Activities") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Collections") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.ComponentModel.TypeConverter") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Core") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Data") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Data.Common") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Data.DataSetExtensions") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Drawing") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Drawing.Common") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Drawing.Primitives") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Linq") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Net.Mail") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.ObjectModel") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Private.CoreLib") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Xaml") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Xml") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Xml.Linq") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.System.Activities") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.UiAutomation.Activities") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.Studio.Constants") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Private.ServiceModel") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Runtime.Serialization.Formatters") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Private.DataContractSerialization") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Runtime.Serialization.Primitives") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.UIAutomationNext") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.UIAutomationCore") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.UIAutomationNext.Activities") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.Testing.Activities") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.OCR.Activities") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.Platform") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Reflection.DispatchProxy") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Reflection.TypeExtensions") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Reflection.Metadata") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.System.Activities.Design") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.System.Activities.ViewModels") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("UiPath.Workflow") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Console") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Configuration.ConfigurationManager") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Security.Permissions") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.ComponentModel") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Memory") },
                        new System.Activities.Expressions.AssemblyReference() { AssemblyName = new System.Reflection.AssemblyName("System.Private.Uri") }}));
            // The runtime calls GetImplementation through this delegate whenever it needs the
            // child tree. The tree is therefore built on demand, possibly more than once, and each
            // call creates fresh node instances.
            this.Implementation = new System.Func<System.Activities.Activity>(this.GetImplementation);
            // Registers ElvoTix_Logout_Expressions, built with this activity, as the
            // compiled-expression root. The VB text expressions in the tree are then evaluated
            // through that object instead of being interpreted at run time.
            System.Activities.Expressions.CompiledExpressionInvoker.SetCompiledExpressionRootForImplementation(this, new ElvoTix_Logout_Expressions(this));
        }
        
        /// <summary>
        /// Builds the activity tree and returns it. The outer Sequence owns the saved-directory
        /// variable and holds one TryCatch. The Try runs the optional directory switch and then the
        /// logout sequence, the Catch restores the directory and rethrows, and the Finally restores
        /// it again. Handlers and inner nodes are configured before they are attached to their
        /// parents.
        /// </summary>
        private System.Activities.Activity GetImplementation()
        {
            // The dictionary is replaced on every build so that it maps only the nodes of the
            // current tree. Entries from an earlier build would otherwise stay alive next to the
            // new ones.
            this.IdRefDictionary = new System.Collections.Generic.Dictionary<object, string>();
            // Catch for System.Exception, so an exception of any derived type raised in the Try
            // reaches this handler. The handler restores the directory and then rethrows, so the
            // caller still sees the original exception.
            System.Activities.Statements.Catch<System.Exception> catchException = new System.Activities.Statements.Catch<System.Exception>();
            // A Catch receives its handler as an ActivityAction<Exception>. No Argument is
            // declared on this action; the handler re-raises with Rethrow instead of reading the
            // exception.
            System.Activities.ActivityAction<System.Exception> catchAction = new System.Activities.ActivityAction<System.Exception>();
            catchAction.DisplayName = "ActivityAction`1";
            System.Activities.Statements.Sequence catchSequence = new System.Activities.Statements.Sequence();
            System.Activities.Statements.If catchRestore = new System.Activities.Statements.If();
            // All three directory steps (save and switch, catch restore, finally restore) are
            // guarded by the same flag expression. If it is false, the variable is never written
            // and none of those assigns run.
            catchRestore.Condition = new System.Activities.InArgument<bool>(new Microsoft.VisualBasic.Activities.VisualBasicValue<bool>("__TalbeBex.ElvoTix_Logout__.CompilationFlags.EnableCurrentDirectoryWrapper"));
            System.Activities.Statements.Sequence catchRestoreSequence = new System.Activities.Statements.Sequence();
            System.Activities.Statements.Assign catchRestoreAssign = new System.Activities.Statements.Assign();
            System.Activities.OutArgument<string> catchRestoreTo = new System.Activities.OutArgument<string>();
            Microsoft.VisualBasic.Activities.VisualBasicReference<string> catchRestoreReference = new Microsoft.VisualBasic.Activities.VisualBasicReference<string>();
            // VisualBasicReference makes CurrentDirectory an assignable target, so this Assign
            // writes the process-wide current directory.
            catchRestoreReference.ExpressionText = "System.Environment.CurrentDirectory";
            catchRestoreReference.Result = null;
            catchRestoreReference.DisplayName = "VisualBasicReference<String>";
            catchRestoreTo.Expression = catchRestoreReference;
            catchRestoreTo.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            catchRestoreAssign.To = catchRestoreTo;
            // Reads the value saved at the start of the Try by looking up the variable's name. The
            // lookup works here because the variable is declared on the outer Sequence, which
            // encloses the whole TryCatch.
            catchRestoreAssign.Value = new System.Activities.InArgument<string>(new Microsoft.VisualBasic.Activities.VisualBasicValue<string>("____currentDirectory____"));
            catchRestoreAssign.DisplayName = "Assign";
            catchRestoreSequence.Activities.Add(catchRestoreAssign);
            catchRestoreSequence.DisplayName = "Sequence";
            catchRestore.Then = catchRestoreSequence;
            catchRestore.Else = null;
            catchRestore.DisplayName = "If";
            catchSequence.Activities.Add(catchRestore);
            // Rethrow re-raises the exception currently being handled and is only valid inside a
            // Catch handler. It comes after the restore so that the directory is back in place
            // before the exception leaves.
            System.Activities.Statements.Rethrow rethrow = new System.Activities.Statements.Rethrow();
            rethrow.DisplayName = "Rethrow";
            catchSequence.Activities.Add(rethrow);
            catchSequence.DisplayName = "Sequence";
            catchAction.Handler = catchSequence;
            catchException.Action = catchAction;
            // Holds the current directory as it was before the switch. It is declared on the outer
            // Sequence so the Try, Catch and Finally all see the same value. Its Name must match
            // the VB text "____currentDirectory____" used by both restoring assigns, which find it
            // by that name.
            System.Activities.Variable<string> currentDirectory = new System.Activities.Variable<string>
            {
                Name = "____currentDirectory____",
                Modifiers = System.Activities.VariableModifiers.None
            };
            // Root of the returned tree; its only child is the TryCatch, and it owns the
            // saved-directory variable.
            System.Activities.Statements.Sequence body = new System.Activities.Statements.Sequence();
            System.Activities.Statements.TryCatch tryCatch = new System.Activities.Statements.TryCatch();
            tryCatch.Catches.Add(catchException);
            // Try body: the optional directory switch first, then the logout sequence. The order
            // makes the logout steps run with the switched directory when the flag is true.
            System.Activities.Statements.Sequence trySequence = new System.Activities.Statements.Sequence();
            // When the flag is true, this branch saves the current directory and then changes it.
            // The save must run before the switch, or the restores would put back the content path
            // instead of the caller's directory.
            System.Activities.Statements.If trySwitch = new System.Activities.Statements.If();
            trySwitch.Condition = new System.Activities.InArgument<bool>(new Microsoft.VisualBasic.Activities.VisualBasicValue<bool>("__TalbeBex.ElvoTix_Logout__.CompilationFlags.EnableCurrentDirectoryWrapper"));
            System.Activities.Statements.Sequence trySwitchSequence = new System.Activities.Statements.Sequence();
            // Writes through a VariableReference bound directly to the currentDirectory object,
            // whereas the restoring assigns find the variable by its name.
            System.Activities.Statements.Assign saveAssign = new System.Activities.Statements.Assign();
            System.Activities.OutArgument<string> saveTo = new System.Activities.OutArgument<string>();
            System.Activities.Expressions.VariableReference<string> saveReference = new System.Activities.Expressions.VariableReference<string>
            {
                Variable = currentDirectory
            };
            saveReference.Result = null;
            saveReference.DisplayName = "VariableReference<String>";
            saveTo.Expression = saveReference;
            saveTo.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            saveAssign.To = saveTo;
            // Evaluated before the switch assign below runs, so it captures the directory the
            // caller had.
            saveAssign.Value = new System.Activities.InArgument<string>(new Microsoft.VisualBasic.Activities.VisualBasicValue<string>("System.Environment.CurrentDirectory"));
            saveAssign.DisplayName = "Assign";
            trySwitchSequence.Activities.Add(saveAssign);
            // Second assign in the Then branch, which runs after the save has completed.
            System.Activities.Statements.Assign switchAssign = new System.Activities.Statements.Assign();
            System.Activities.OutArgument<string> switchTo = new System.Activities.OutArgument<string>();
            Microsoft.VisualBasic.Activities.VisualBasicReference<string> switchReference = new Microsoft.VisualBasic.Activities.VisualBasicReference<string>();
            switchReference.ExpressionText = "System.Environment.CurrentDirectory";
            switchReference.Result = null;
            switchReference.DisplayName = "VisualBasicReference<String>";
            switchTo.Expression = switchReference;
            switchTo.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            switchAssign.To = switchTo;
            // Computes the content folder from the assembly that defines this type. GetType
            // resolves the assembly-qualified name, FileInfo(...).Directory.FullName gives the
            // assembly's folder, and the backslashes in "..\..\content" are replaced by the
            // platform separator (in VB, "\"C is a Char). For an assembly at
            // C:\pkg\lib\net6.0\ElvoTix.ActivitiesV2.dll the result is
            // C:\pkg\lib\net6.0\..\..\content, which resolves to C:\pkg\content; on a '/' platform
            // the relative part becomes ../../content. If GetType returns null, the member access
            // throws and the Catch restores the directory that was already saved.
            switchAssign.Value = new System.Activities.InArgument<string>(new Microsoft.VisualBasic.Activities.VisualBasicValue<string>("System.IO.Path.Combine(new System.IO.FileInfo(System.Type.GetType(\"TalbeBex" +
                        ".ElvoTix_Logout, ElvoTix.ActivitiesV2\").Assembly.Location).Direc" +
                        "tory.FullName, \"..\\..\\content\".Replace(\"\\\"C, System.IO.Path.DirectorySeparatorChar)" +
                        ")"));
            switchAssign.DisplayName = "Assign";
            trySwitchSequence.Activities.Add(switchAssign);
            trySwitchSequence.DisplayName = "Sequence";
            trySwitch.Then = trySwitchSequence;
            trySwitch.Else = null;
            trySwitch.DisplayName = "If";
            trySequence.Activities.Add(trySwitch);
            // Logging and browser steps, which run after the directory switch; Init registers this
            // sequence as "Sequence_1".
            System.Activities.Statements.Sequence logoutSequence = new System.Activities.Statements.Sequence();
            UiPath.Core.Activities.LogMessage logEnter = new UiPath.Core.Activities.LogMessage();
            logEnter.DisplayName = "Log Message";
            System.Activities.InArgument<UiPath.Core.Activities.LogLevel> logEnterLevel = new System.Activities.InArgument<UiPath.Core.Activities.LogLevel>();
            // Literal Info level for the entry line.
            logEnterLevel.Expression = new System.Activities.Expressions.Literal<UiPath.Core.Activities.LogLevel>
            {
                Value = UiPath.Core.Activities.LogLevel.Info,
                Result = null
            };
            logEnterLevel.Expression.DisplayName = "Literal<LogLevel>";
            logEnterLevel.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            logEnter.Level = logEnterLevel;
            // VB expression that evaluates to the fixed text Enter 'ElvoTix_Logout'. It is written
            // before the browser scope starts.
            logEnter.Message = new System.Activities.InArgument<object>(new Microsoft.VisualBasic.Activities.VisualBasicValue<object>("\"Enter \'ElvoTix_Logout\'\""));
            // Init stores the node in IdRefDictionary and returns the same object, so casting it
            // back to LogMessage cannot fail.
            logoutSequence.Activities.Add((UiPath.Core.Activities.LogMessage)this.Init(logEnter, "LogMessage_1"));
            // Use Browser scope. With OpenMode Never it does not start a browser and works on the
            // existing window given by in_Browser through InUiElement. With CloseMode Always it
            // closes that window when the scope ends. No activities are added to its Do body in
            // this method.
            UiPath.UIAutomationNext.Activities.NApplicationCard useBrowser = new UiPath.UIAutomationNext.Activities.NApplicationCard();
            useBrowser.AttachMode = UiPath.UIAutomationNext.Enums.NAppAttachMode.SingleWindow;
            useBrowser.DisplayName = "Use Browser Firefox";
            System.Activities.InArgument<UiPath.UIAutomationNext.Enums.NAppCloseMode> closeMode = new System.Activities.InArgument<UiPath.UIAutomationNext.Enums.NAppCloseMode>();
            closeMode.Expression = new System.Activities.Expressions.Literal<UiPath.UIAutomationNext.Enums.NAppCloseMode>
            {
                Value = UiPath.UIAutomationNext.Enums.NAppCloseMode.Always,
                Result = null
            };
            closeMode.Expression.DisplayName = "Literal<NAppCloseMode>";
            closeMode.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            useBrowser.CloseMode = closeMode;
            // Properties set to null here and below are left unset, so the scope's own defaults
            // apply for incognito, the output element, timeout, error handling and connection
            // settings.
            useBrowser.IsIncognito = null;
            useBrowser.OutUiElement = null;
            useBrowser.ScopeGuid = "0d55b8c5-e409-4852-a378-53bdb805da2b";
            useBrowser.Version = UiPath.UIAutomationNext.Enums.NApplicationCardVersion.V3;
            useBrowser.WindowResize = UiPath.UIAutomationNext.Enums.NWindowResize.None;
            // VB text that names this activity's own argument. Renaming in_Browser without
            // updating this string breaks the binding.
            useBrowser.InUiElement = new System.Activities.InArgument<UiPath.Core.UiElement>(new Microsoft.VisualBasic.Activities.VisualBasicValue<UiPath.Core.UiElement>("in_Browser"));
            useBrowser.InteractionMode = UiPath.UIAutomationNext.Enums.NInteractionMode.Simulate;
            System.Activities.InArgument<UiPath.UIAutomationNext.Enums.NAppOpenMode> openMode = new System.Activities.InArgument<UiPath.UIAutomationNext.Enums.NAppOpenMode>();
            openMode.Expression = new System.Activities.Expressions.Literal<UiPath.UIAutomationNext.Enums.NAppOpenMode>
            {
                Value = UiPath.UIAutomationNext.Enums.NAppOpenMode.Never,
                Result = null
            };
            openMode.Expression.DisplayName = "Literal<NAppOpenMode>";
            openMode.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            useBrowser.OpenMode = openMode;
            // The scope runs this delegate as its body and passes it an object in the argument
            // named WSSessionData.
            System.Activities.ActivityAction<object> browserBody = new System.Activities.ActivityAction<object>();
            useBrowser.Body = browserBody;
            System.Activities.DelegateInArgument<object> sessionData = new System.Activities.DelegateInArgument<object>();
            sessionData.Name = "WSSessionData";
            browserBody.Argument = sessionData;
            // Init registers the Sequence as "Sequence_2" before its DisplayName is set. The
            // dictionary keys on the object itself, so later property changes do not affect the
            // entry.
            System.Activities.Statements.Sequence doSequence = new System.Activities.Statements.Sequence();
            browserBody.Handler = (System.Activities.Statements.Sequence)this.Init(doSequence, "Sequence_2");
            doSequence.DisplayName = "Do";
            browserBody.DisplayName = "ActivityAction`1";
            // Describes the target window for the scope: browser type, screen area, selector,
            // title and start URL.
            UiPath.UIAutomationNext.TargetApp browser = new UiPath.UIAutomationNext.TargetApp();
            // The Rectangle TypeConverter parses the invariant string as x, y, width, height,
            // which gives a rectangle at (-8, -8) that is 2576 wide and 1408 high.
            browser.Area = ((System.Drawing.Rectangle)(System.ComponentModel.TypeDescriptor.GetConverter(typeof(System.Drawing.Rectangle)).ConvertFromInvariantString("-8, -8, 2576, 1408")));
            browser.BrowserType = UiPath.UIAutomationNext.Enums.NBrowserType.Firefox;
            browser.IconBase64 = "iVBORw0KGgoAAAANSUhEUgAAACAAAAAgCAYAAABzenr0AAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUA" +
                "AAAJcEhZcwAADsMAAA7DAcdvqGQAAAa5SURBVFhHrVcJUJRlGF6zoTRHR3O8rRRKRhOdhPFKRkEURREpNFEw" +
                "vM9ydkyLQ7yPwgtHSNJBy2vUmsYID7REEhEVheVaVA45FpYFYRf2eHrfn//fZZdFsXxnntl/v+/93uf53+/9" +
                "jl/2IguRpRIyrCDn37aEboQ+IviZ2oQ+C/xnswwkBO5FmEaIIMQT0gi5IviZ27iPfXoSLGK02KwHEhwI4YQMgo" +
                "6Al4B92DeMYE+wiPdCC5E9bOz8FmEuQU6wRdQS8Ng5BI4lxs0U2azM7CCgI2EfQUuwFfhVwDE4Fsc0cTSxRp3s" +
                "eIxgK9j/Acc0ibAwqZHAqWK1tgK8DnBs03SYLESWLgng+XodaW8OHJvrSuRLtSDnim1ScMGNYN3XHF4yhjl4ZQm" +
                "8ooBM/sPLxuQoBdjeMQv7HHIRYZ+DbR0ymw0stbMP+/IYHtuMPy9rSYDwwBsHr11TsB8+yMH1zUoUJmtQVaiDukC" +
                "H/Fu1uLyhFLu7ZVsE5efd3bNx5ZtSwYd9qwg89npYmRDLSgRz8cZmEsC7l7DJsGOUSx6K7mjQnOVdq8GhgQp8J0s" +
                "XEEnPeQk1Ym9TYyFHnPMai2Au5mQBQvp5CxU6w1pnIO1ntTi0eXuWqsHZLwpxdkah8PwySzupRijFlngaOOVCBv" +
                "hg4X1c6NhsJ0dO3HNxmNk0KgNqlHoY9WIDmUFvFCAZP9eU6aGtNIgtZuOYHFviETnbsgA+yfgwETrC3pRDfqFaH" +
                "AbUEum14DIhhZz2i3OKUJZeJ/aarfiBFudnF+HQxwphCm+EK0m0WS3H5NgSj8jZjQXwcconmqkzNaZSHAYk7ik3zT" +
                "XP4Sb6Pf15AfT15jfXaYw44ZUv9LGP5JscqRI9gLtHqxqTM5izTxMBPPCvrUpxWEPBHeyvQGirhv5dXbJw+0AFY" +
                "OaHkTJ+c1c5dr6bJfiEvpGBSCcF8hNrRQ8D5Kf+wbZ37lJ8UxZMAiymgNVfCCqyIFAp6vEgVo270SoUpWgEQmsz" +
                "ULa52lOiVELBVT6pF3vItHEwZE/HpYDDjQWYpsCiCDkDrP55SaNqa7HpCI2Us9UrgNJZwGM3VCf54vin5+klM5lL" +
                "KkLLZcjgYkk5Yp4/W8YFprhcA8XVGmjURFpTADzaS29L06fKpJRoGxwrool8JJDvRikag7Ir/jjiFIctbe7vu7Fu" +
                "Z9ONiMFZ4N0rj4LbspI0LWInPEX423KEt8nEmak50MQuAk44ATdCgUvLoFOpUX5Pi4LYaJScCUB9+nigyJ3ghqfn5" +
                "xsfHV4TAzh2kATwtmjaihksYm+vbKEgi+9rhe24LKMOyYdUOOCYS2ls8ON0nnKIgm69PbCjBxDZHTg9EHkRvyBuXA" +
                "l+H1GICyMfIGHRQVT+7UOZGAM8cdcbcz2ykeuxTBQgXDr5gDAJYLAI/t3ZueFA4jOAK1xqZ4S1eoQ09wXAqr7A9ve" +
                "AqN7A8Z6oOzoAWRvDETeVMjSyAPFfnkTpJT8gwxXIokzkjKPNwfOWlAEGH5E2739MKMGyXY4ddskonkBvtmAA6Bg" +
                "ELpKQPx1R/ZsrCs/Nxq/LUnDUvRzRLknIjpoL3KN6SPIAHtKUPPKqImK++5vuBHxZaPGFhAXseSsR5WO8gWlDgKB" +
                "BMG7th9t7l2LP8lRsXqTENn8Nvvcswa7+dxC/YBNtGM4wnvcEbo0F7kwyWt2I0l/pSsYCtrdORv7gmYAnvZnPMOj" +
                "mOSNiVhQCZ+Ri7rx8fD2zAN+6yxH80Q1cmbcaOOcMXcwk4PJoGC9NeS4IYKOAEl7pUhoqe4ibPdYCI2he3UYDXiN" +
                "w3W8eAr3+gJ9vEv0mYYlLAsKdzuLJesrU/mEw/OgK44mx0Ef7JYv0FgIkES26lgfTKohpcwxljt4wuniREA/o3dy" +
                "Q4LYYwa6RWDXqJ+wesR8PpgTA+NVQYONwKtZR0IX46utCZ60R6RvMxocJX1Jf8mEix5ZWKbjaaSUqHH2gG/wZDEMm" +
                "A0PHo3bkRKhcJ0PrTvM9bhTgTSsgYDTqA3xQOzMooXZJUFeR2mwU1Bp8WeX7YrOfZlwLEa3jkdhpIQr7TEN1f39o" +
                "naaTGF8YPvGGwXkSDC4ToXf2gsZpBtSDFmerXZcOr/ZYJLLaMApMMK0OBt8bm/04pamIj7E7fTC9k//VnK7+uqLe" +
                "gVD2nY1Kh0Co7QNR+X4QKjov0Snbrbmm7LhueKXTcln5h6tEthcYBbeC7c9zykJb9JXJHndY2EXRfv6KvPYLEp+0X" +
                "1xV0H6ZsajdyupnbdYmFdttWFncelOX8q6rZcp+q2UV/VbI/gWd5kRPi9nu+wAAAABJRU5ErkJggg==";
            browser.InformativeScreenshot = "39e348abb148011526efdfe5542bbc79.png";
            // Selector that candidate windows are matched against, made of the browser process
            // name and the title attribute shown. It is a fixed literal and is not computed from
            // in_Browser.
            System.Activities.InArgument<string> browserSelector = new System.Activities.InArgument<string>();
            browserSelector.Expression = new System.Activities.Expressions.Literal<string>
            {
                Value = "<html app=\'firefox.exe\' title=\'Nyt privat faneblad\' />",
                Result = null
            };
            browserSelector.Expression.DisplayName = "Literal<String>";
            browserSelector.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            browser.Selector = browserSelector;
            browser.Title = "Nyt privat faneblad";
            System.Activities.InArgument<string> browserUrl = new System.Activities.InArgument<string>();
            browserUrl.Expression = new System.Activities.Expressions.Literal<string>
            {
                Value = "about:privatebrowsing",
                Result = null
            };
            browserUrl.Expression.DisplayName = "Literal<String>";
            browserUrl.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            // URL stored on the target for opening the browser; with OpenMode Never set above, the
            // scope does not launch one.
            browser.Url = browserUrl;
            // With exact title matching off, Title does not have to equal the window title
            // character for character.
            browser.IsExactTitleEnabled = false;
            useBrowser.TargetApp = browser;
            useBrowser.OCREngine = null;
            useBrowser.ContinueOnError = null;
            useBrowser.Timeout = null;
            useBrowser.UserDataFolderMode = null;
            useBrowser.UserDataFolderPath = null;
            useBrowser.WebDriverMode = null;
            useBrowser.ConnectionId = null;
            useBrowser.ConnectionName = null;
            useBrowser.IsAuthenticationRequired = false;
            // The configured scope is added between the entry and exit logs. The exit line is
            // therefore written only when the scope finishes without an exception.
            logoutSequence.Activities.Add((UiPath.UIAutomationNext.Activities.NApplicationCard)this.Init(useBrowser, "NApplicationCard_1"));
            UiPath.Core.Activities.LogMessage logExit = new UiPath.Core.Activities.LogMessage();
            logExit.DisplayName = "Log Message";
            System.Activities.InArgument<UiPath.Core.Activities.LogLevel> logExitLevel = new System.Activities.InArgument<UiPath.Core.Activities.LogLevel>();
            logExitLevel.Expression = new System.Activities.Expressions.Literal<UiPath.Core.Activities.LogLevel>
            {
                Value = UiPath.Core.Activities.LogLevel.Info,
                Result = null
            };
            logExitLevel.Expression.DisplayName = "Literal<LogLevel>";
            logExitLevel.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            logExit.Level = logExitLevel;
            // Exit line. If an exception is thrown in the scope, this step is skipped and control
            // passes to the Catch.
            logExit.Message = new System.Activities.InArgument<object>(new Microsoft.VisualBasic.Activities.VisualBasicValue<object>("\"Exit \'ElvoTix_Logout\'\""));
            logoutSequence.Activities.Add((UiPath.Core.Activities.LogMessage)this.Init(logExit, "LogMessage_2"));
            logoutSequence.DisplayName = "ElvoTix_Logout";
            // The logout sequence is added after the directory-switch If inside the Try, so it
            // runs with the content folder as the current directory when the flag is true.
            trySequence.Activities.Add((System.Activities.Statements.Sequence)this.Init(logoutSequence, "Sequence_1"));
            trySequence.DisplayName = "Sequence";
            tryCatch.Try = trySequence;
            // Finally branch, which restores the saved directory after the Try completes normally,
            // using the same flag guard as the save.
            System.Activities.Statements.If finallyRestore = new System.Activities.Statements.If();
            // The flag expression is split across two literals; joined, it is the same text as the
            // other two If conditions.
            finallyRestore.Condition = new System.Activities.InArgument<bool>(new Microsoft.VisualBasic.Activities.VisualBasicValue<bool>("__TalbeBex.ElvoTix_Logout__.CompilationFlags.EnableCurrentDirectoryWrap" +
                        "per"));
            System.Activities.Statements.Sequence finallyRestoreSequence = new System.Activities.Statements.Sequence();
            System.Activities.Statements.Assign finallyRestoreAssign = new System.Activities.Statements.Assign();
            System.Activities.OutArgument<string> finallyRestoreTo = new System.Activities.OutArgument<string>();
            Microsoft.VisualBasic.Activities.VisualBasicReference<string> finallyRestoreReference = new Microsoft.VisualBasic.Activities.VisualBasicReference<string>();
            finallyRestoreReference.ExpressionText = "System.Environment.CurrentDirectory";
            finallyRestoreReference.Result = null;
            finallyRestoreReference.DisplayName = "VisualBasicReference<String>";
            finallyRestoreTo.Expression = finallyRestoreReference;
            finallyRestoreTo.EvaluationOrder = System.Activities.Argument.UnspecifiedEvaluationOrder;
            finallyRestoreAssign.To = finallyRestoreTo;
            // Same name lookup as in the catch restore; both read the value saved at the start of
            // the Try.
            finallyRestoreAssign.Value = new System.Activities.InArgument<string>(new Microsoft.VisualBasic.Activities.VisualBasicValue<string>("____currentDirectory____"));
            finallyRestoreAssign.DisplayName = "Assign";
            finallyRestoreSequence.Activities.Add(finallyRestoreAssign);
            finallyRestoreSequence.DisplayName = "Sequence";
            finallyRestore.Then = finallyRestoreSequence;
            finallyRestore.Else = null;
            finallyRestore.DisplayName = "If";
            tryCatch.Finally = finallyRestore;
            tryCatch.DisplayName = "TryCatch";
            // The variable is added to this Sequence, so its scope covers the TryCatch's Try,
            // Catch and Finally.
            body.Activities.Add(tryCatch);
            body.Variables.Add(currentDirectory);
            body.DisplayName = "Sequence";
            // The runtime uses the returned root as this activity's implementation.
            return body;
        }
        /// <summary>
        /// Maps each node passed to Init to its id string. Five nodes are registered per build:
        /// LogMessage_1, NApplicationCard_1, LogMessage_2, Sequence_1 and Sequence_2.
        /// GetImplementation creates a new dictionary on every call.
        /// </summary>
        internal Dictionary<object, string> IdRefDictionary { get; set; }
        /// <summary>
        /// Registers node under idRef and returns it unchanged, so it can be used inline where a
        /// child is added. Add throws if the same node is passed twice in one build, and the call
        /// fails if GetImplementation has not yet created the dictionary.
        /// </summary>
        private object Init(object node, string idRef)
        {
            this.IdRefDictionary.Add(node, idRef);
            return node;
        }
    }
}
