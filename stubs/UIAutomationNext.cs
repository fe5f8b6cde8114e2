// Stand-in for the robot's UI automation activities (UiPath.UIAutomationNext): an application
// card that opens or attaches to a browser window of the in-memory host (Browser.cs) and runs its
// body in it, and Type Into and Click, which find their target in the card's window by selector.
// Values and properties that the stand-in does not act on are only held.
using System;
using System.Activities;
using System.Collections.Generic;
using System.Drawing;
using System.Net;
using System.Security;
using UiPath.Core;
using UiPath.UIAutomationNext.Enums;

namespace UiPath.UIAutomationNext.Enums
{
    public enum NAppAttachMode { SingleWindow }

    public enum NAppCloseMode { Always }

    public enum NAppOpenMode { Never }

    public enum NApplicationCardVersion { V2, V3 }

    public enum NWindowResize { None, Maximize }

    public enum NInteractionMode { HardwareEvents, Simulate }

    public enum NBrowserType { Firefox }

    public enum NChildInteractionMode { SameAsCard }

    public enum NActivityVersion { V3 }

    public enum NClickMode { Single }

    public enum NEmptyFieldMode { SingleLine }

    public enum NClickType { Single }

    public enum NKeyModifiers { None }

    public enum NMouseButton { Left }

    public enum UIElementType { Input, Button }

    [Flags]
    public enum TargetSearchSteps { FullSelector = 1, FuzzySelector = 2 }

    public enum NTargetVersion { V2 }

    public enum NElementVisibility { Interactive }

    public enum SelectorStrategy { AllSelectors }

    public enum NPositioningMatchType { Off }

    public enum TargetType { UI }
}

namespace UiPath.UIAutomationNext.Models.CV
{
    public enum UIVisionCategoryType { Text, Icon }
}

namespace UiPath.UIAutomationNext
{
    /// <summary>The application a card was designed against; the card opens its Url.</summary>
    public class TargetApp
    {
        public Rectangle Area { get; set; }
        public NBrowserType BrowserType { get; set; }
        public string IconBase64 { get; set; }
        public string InformativeScreenshot { get; set; }
        public InArgument<string> Selector { get; set; }
        public string Title { get; set; }
        public InArgument<string> Url { get; set; }
        public string ContentHash { get; set; }
        public string Reference { get; set; }
        public bool IsExactTitleEnabled { get; set; }
    }

    /// <summary>An element to act on; it is found by FullSelectorArgument, then by FuzzySelectorArgument.</summary>
    public class TargetAnchorable
    {
        public string CVScreenId { get; set; }
        public string ContentHash { get; set; }
        public Rectangle CvElementArea { get; set; }
        public Models.CV.UIVisionCategoryType CvType { get; set; }
        public Rectangle CvTextArea { get; set; }
        public InArgument<string> CvTextArgument { get; set; }
        public Rectangle DesignTimeRectangle { get; set; }
        public double DesignTimeScaleFactor { get; set; }
        public UIElementType ElementType { get; set; }
        public string FriendlyName { get; set; }
        public InArgument<string> FullSelectorArgument { get; set; }
        public InArgument<string> FuzzySelectorArgument { get; set; }
        public string Guid { get; set; }
        public string ImageBase64 { get; set; }
        public string InformativeScreenshot { get; set; }
        public string Reference { get; set; }
        public InArgument<string> ScopeSelectorArgument { get; set; }
        public TargetSearchSteps SearchSteps { get; set; }
        public NTargetVersion Version { get; set; }
        public NElementVisibility Visibility { get; set; }
        public bool IsResponsive { get; set; }
        public SelectorStrategy SelectionStrategy { get; set; }
        public NPositioningMatchType PositioningType { get; set; }
        public TargetType TargetType { get; set; }
        public double FuzzyAccuracy { get; set; }
        public int FuzzyMatches { get; set; }
        public bool IsNativeTextCaseSensitive { get; set; }
        public double Accuracy { get; set; }
    }
}

namespace UiPath.UIAutomationNext.Activities
{
    public sealed class NApplicationCard : Activity
    {
        // The windows of the cards that are running, by ScopeGuid.
        private static readonly Dictionary<string, UiElement> Windows = new Dictionary<string, UiElement>();

        public NAppAttachMode AttachMode { get; set; }
        public InArgument<NAppCloseMode> CloseMode { get; set; }
        public InArgument<NAppOpenMode> OpenMode { get; set; }
        public InArgument<bool> IsIncognito { get; set; }
        public InArgument<UiElement> InUiElement { get; set; }
        public OutArgument<UiElement> OutUiElement { get; set; }
        public string ScopeGuid { get; set; }
        public NApplicationCardVersion Version { get; set; }
        public NWindowResize WindowResize { get; set; }
        public NInteractionMode InteractionMode { get; set; }
        public ActivityAction<object> Body { get; set; }
        public TargetApp TargetApp { get; set; }
        public object OCREngine { get; set; }
        public InArgument<bool> ContinueOnError { get; set; }
        public InArgument<double> Timeout { get; set; }
        public object UserDataFolderMode { get; set; }
        public InArgument<string> UserDataFolderPath { get; set; }
        public object WebDriverMode { get; set; }
        public string ConnectionId { get; set; }
        public string ConnectionName { get; set; }
        public bool IsAuthenticationRequired { get; set; }

        internal static UiElement WindowOf(string scopeIdentifier)
        {
            return Windows.TryGetValue(scopeIdentifier, out var window) ? window : throw new InvalidOperationException($"No running application card has the scope '{scopeIdentifier}'.");
        }

        internal override void Execute(ActivityContext context)
        {
            // Without InUiElement a new window is always opened from TargetApp.Url, whatever
            // OpenMode holds; with the robot's card, OpenMode Never means it only attaches to a
            // window that is already open.
            var window = InUiElement != null
                ? InUiElement.Get(context)
                : new UiElement(TargetApp.Url.Get(context), IsIncognito?.Get(context) == true, WindowResize == NWindowResize.Maximize);
            if (window == null || !window.IsOpen)
            {
                throw new InvalidOperationException($"'{DisplayName}' has no open window to attach to.");
            }
            Windows[ScopeGuid] = window;
            try
            {
                Body?.Invoke(context, null);
            }
            finally
            {
                Windows.Remove(ScopeGuid);
            }
            OutUiElement?.Set(context, window);
            if (CloseMode?.Get(context) == NAppCloseMode.Always)
            {
                window.IsOpen = false;
            }
        }
    }

    /// <summary>What Type Into and Click share: the card they act in and the target they find there.</summary>
    public abstract class NTargetActivity : Activity
    {
        public InArgument<bool> ActivateBefore { get; set; }
        public string ScopeIdentifier { get; set; }
        public NActivityVersion Version { get; set; }
        public TargetAnchorable Target { get; set; }
        public object VerifyOptions { get; set; }
        public InArgument<bool> AlterIfDisabled { get; set; }
        public NChildInteractionMode InteractionMode { get; set; }
        public InArgument<double> Timeout { get; set; }
        public InArgument<double> DelayAfter { get; set; }
        public InArgument<double> DelayBefore { get; set; }
        public InArgument<bool> ContinueOnError { get; set; }
        public InArgument<UiElement> InUiElement { get; set; }
        public OutArgument<UiElement> OutUiElement { get; set; }
        public object InScope { get; set; }

        internal PageElement FindTarget(ActivityContext context)
        {
            var window = NApplicationCard.WindowOf(ScopeIdentifier);
            PageElement element = null;
            // The window is searched once with no waiting, and Timeout is never read; the robot
            // keeps looking for the target until its timeout runs out.
            if (Target.SearchSteps.HasFlag(TargetSearchSteps.FullSelector))
            {
                element = window.Find(Target.FullSelectorArgument.Get(context));
            }
            if (element == null && Target.SearchSteps.HasFlag(TargetSearchSteps.FuzzySelector))
            {
                // The fuzzy selector is matched exactly, like the full one, and FuzzyAccuracy is
                // not used; the robot also accepts near matches above that accuracy.
                element = window.Find(Target.FuzzySelectorArgument.Get(context));
            }
            return element ?? throw new InvalidOperationException($"The target {Target.FriendlyName} is not in the window '{window.Title}'.");
        }
    }

    public sealed class NTypeInto : NTargetActivity
    {
        public InArgument<NClickMode> ClickBeforeMode { get; set; }
        public InArgument<NEmptyFieldMode> EmptyFieldMode { get; set; }
        public InArgument<string> Text { get; set; }
        public InArgument<SecureString> SecureText { get; set; }
        public InArgument<double> DelayBetweenKeys { get; set; }
        public InArgument<bool> DeselectAfter { get; set; }
        public bool IsPassword { get; set; }

        internal override void Execute(ActivityContext context)
        {
            var field = FindTarget(context);
            if (EmptyFieldMode?.Get(context) == NEmptyFieldMode.SingleLine)
            {
                field.Value = "";
            }
            // Text is stored as it stands, and ClickBeforeMode is never read. Special keys written
            // in square brackets are kept as literal text, while the robot presses them.
            field.Value += Text != null ? Text.Get(context) : new NetworkCredential("", SecureText.Get(context)).Password;
        }
    }

    public sealed class NClick : NTargetActivity
    {
        public InArgument<NClickType> ClickType { get; set; }
        public InArgument<NKeyModifiers> KeyModifiers { get; set; }
        public InArgument<NMouseButton> MouseButton { get; set; }
        public object CursorMotionType { get; set; }

        internal override void Execute(ActivityContext context)
        {
            // Only Clicked is set, and the page does not react, so a button here neither submits
            // nor navigates; the robot's click reaches the page's own handlers.
            FindTarget(context).Clicked = true;
        }
    }
}
