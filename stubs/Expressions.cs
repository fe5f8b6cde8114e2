// Stand-in for the workflow runtime's expressions (System.Activities.Expressions and
// Microsoft.VisualBasic.Activities). Visual Basic texts are not interpreted: they run only through
// the compiled expression root that the root activity sets for its implementation.
using System.Collections.Generic;
using System.Linq.Expressions;
using System.Reflection;

namespace System.Activities.Expressions
{
    public sealed class Literal<T> : Activity<T>
    {
        public T Value { get; set; }

        internal override T Evaluate(ActivityContext context) => Value;
    }

    public sealed class VariableReference<T> : Activity<Location<T>>
    {
        public Variable Variable { get; set; }

        internal override Location<T> Evaluate(ActivityContext context) => (Location<T>)Variable.GetLocation(context);
    }

    public sealed class AssemblyReference
    {
        public AssemblyName AssemblyName { get; set; }
    }

    /// <summary>Nothing compiles Visual Basic here, so the imports and references are not kept.</summary>
    public static class TextExpression
    {
        public static void SetNamespacesForImplementation(Activity target, IList<string> namespaces)
        {
        }

        public static void SetReferencesForImplementation(Activity target, IList<AssemblyReference> references)
        {
        }
    }

    public interface ICompiledExpressionRoot
    {
        string GetLanguage();

        bool CanExecuteExpression(Type type, string expressionText, bool isReference, IList<LocationReference> locations, out int expressionId);

        object InvokeExpression(int expressionId, IList<LocationReference> locations, ActivityContext activityContext);

        object InvokeExpression(int expressionId, IList<Location> locations);

        IList<string> GetRequiredLocations(int expressionId);

        Expression GetExpressionTreeForExpression(int expressionId, IList<LocationReference> locationReferences);
    }

    public static class CompiledExpressionInvoker
    {
        public static void SetCompiledExpressionRootForImplementation(Activity target, ICompiledExpressionRoot compiledExpressionRoot)
        {
            target.CompiledExpressionRoot = compiledExpressionRoot;
        }

        /// <summary>
        /// Evaluates a text through the root activity's compiled expression root with the
        /// locations in scope; a reference gives a Location to write through.
        /// </summary>
        internal static object Invoke(ActivityContext context, Type type, string expressionText, bool isReference)
        {
            var root = context.Root.CompiledExpressionRoot;
            var locations = context.LocationReferences;
            if (root == null || !root.CanExecuteExpression(type, expressionText, isReference, locations, out var expressionId))
            {
                throw new NotSupportedException($"No compiled expression of type {type} matches '{expressionText}' here.");
            }
            return root.InvokeExpression(expressionId, locations, context);
        }
    }

    /// <summary>
    /// The base of the generated data contexts: it reads and writes the locations in scope by
    /// their index.
    /// </summary>
    public abstract class CompiledDataContext
    {
        private readonly IList<LocationReference> locationReferences;
        private readonly ActivityContext activityContext;
        private readonly IList<Location> locations;

        protected CompiledDataContext(IList<LocationReference> locationReferences, ActivityContext activityContext)
        {
            this.locationReferences = locationReferences;
            this.activityContext = activityContext;
        }

        protected CompiledDataContext(IList<Location> locations)
        {
            this.locations = locations;
        }

        protected CompiledDataContext(IList<LocationReference> locationReferences)
        {
            this.locationReferences = locationReferences;
        }

        public static object GetDataContextActivities(Activity compiledRoot, bool forImplementation) => compiledRoot;

        /// <summary>
        /// Returns a new empty array on every call, so generated code never gets back a data
        /// context from an earlier evaluation; the runtime caches this array and hands the same one
        /// back on later calls.
        /// </summary>
        public static CompiledDataContext[] GetCompiledDataContextCache(object dataContextActivities, ActivityContext activityContext, Activity compiledRoot, bool forImplementation, int compiledDataContextCount)
        {
            return new CompiledDataContext[compiledDataContextCount];
        }

        /// <summary>
        /// expressionId, compiledRootActivity and activityContext are ignored, and the location
        /// only forwards to the two delegates; the runtime's version ties the location to that
        /// expression of that root activity.
        /// </summary>
        public Location<T> GetLocation<T>(Func<T> getMethod, Action<T> setMethod, int expressionId, Activity compiledRootActivity, ActivityContext activityContext)
        {
            return GetLocation(getMethod, setMethod);
        }

        public Location<T> GetLocation<T>(Func<T> getMethod, Action<T> setMethod)
        {
            return new AccessorLocation<T>(getMethod, setMethod);
        }

        protected object GetVariableValue(int index) => LocationAt(index).Value;

        protected void SetVariableValue(int index, object value)
        {
            LocationAt(index).Value = value;
        }

        protected virtual void GetValueTypeValues()
        {
        }

        protected virtual void SetValueTypeValues()
        {
        }

        protected Expression RewriteExpressionTree(Expression originalExpression) => originalExpression;

        private Location LocationAt(int index) => locations != null ? locations[index] : locationReferences[index].GetLocation(activityContext);

        private sealed class AccessorLocation<T> : Location<T>
        {
            private readonly Func<T> getMethod;
            private readonly Action<T> setMethod;

            public AccessorLocation(Func<T> getMethod, Action<T> setMethod)
            {
                this.getMethod = getMethod;
                this.setMethod = setMethod;
            }

            public override T Value
            {
                get => getMethod();
                set => setMethod(value);
            }
        }
    }
}

namespace Microsoft.VisualBasic.Activities
{
    using System;
    using System.Activities;
    using System.Activities.Expressions;

    public sealed class VisualBasicValue<TResult> : Activity<TResult>
    {
        public VisualBasicValue(string expressionText)
        {
            ExpressionText = expressionText;
        }

        public string ExpressionText { get; set; }

        internal override TResult Evaluate(ActivityContext context) => (TResult)CompiledExpressionInvoker.Invoke(context, typeof(TResult), ExpressionText, false);
    }

    public sealed class VisualBasicReference<TResult> : Activity<Location<TResult>>
    {
        public VisualBasicReference()
        {
        }

        public VisualBasicReference(string expressionText)
        {
            ExpressionText = expressionText;
        }

        public string ExpressionText { get; set; }

        internal override Location<TResult> Evaluate(ActivityContext context) => (Location<TResult>)CompiledExpressionInvoker.Invoke(context, typeof(TResult), ExpressionText, true);
    }
}
