// Stand-in for the workflow runtime (System.Activities): activities, arguments, variables,
// locations and a WorkflowInvoker that runs an activity tree synchronously on the calling thread.
// It holds only what the project and the other stand-ins call.
using System.Collections.Generic;
using System.Linq;

namespace System.Activities
{
    public abstract class Activity
    {
        public string DisplayName { get; set; }

        protected internal Func<Activity> Implementation { get; set; }

        internal Expressions.ICompiledExpressionRoot CompiledExpressionRoot { get; set; }

        // An activity made of other activities runs the tree its Implementation builds, in the
        // scope that holds its own arguments.
        internal virtual void Execute(ActivityContext context)
        {
            // Implementation is called on every run and builds a new tree each time; the runtime
            // calls it once, while it prepares the activity's metadata, and reuses that tree.
            Implementation().Execute(context);
        }
    }

    public abstract class Activity<TResult> : Activity
    {
        public OutArgument<TResult> Result { get; set; }

        internal abstract TResult Evaluate(ActivityContext context);
    }

    public abstract class Argument
    {
        public const int UnspecifiedEvaluationOrder = -1;

        public int EvaluationOrder { get; set; }
    }

    public abstract class InArgument : Argument
    {
        internal abstract object GetValue(ActivityContext context);
    }

    public sealed class InArgument<T> : InArgument
    {
        public InArgument()
        {
        }

        public InArgument(Activity<T> expression)
        {
            Expression = expression;
        }

        public Activity<T> Expression { get; set; }

        public T Get(ActivityContext context) => Expression == null ? default : Expression.Evaluate(context);

        internal override object GetValue(ActivityContext context) => Get(context);
    }

    public abstract class OutArgument : Argument
    {
        internal abstract Location GetLocation(ActivityContext context);
    }

    public sealed class OutArgument<T> : OutArgument
    {
        public OutArgument()
        {
        }

        public OutArgument(Activity<Location<T>> expression)
        {
            Expression = expression;
        }

        public Activity<Location<T>> Expression { get; set; }

        public void Set(ActivityContext context, T value)
        {
            if (Expression != null)
            {
                Expression.Evaluate(context).Value = value;
            }
        }

        internal override Location GetLocation(ActivityContext context) => Expression.Evaluate(context);
    }

    public abstract class Location
    {
        public object Value
        {
            get => ValueCore;
            set => ValueCore = value;
        }

        protected abstract object ValueCore { get; set; }
    }

    public class Location<T> : Location
    {
        private T value;

        public new virtual T Value
        {
            get => value;
            set => this.value = value;
        }

        protected override object ValueCore
        {
            get => Value;
            set => Value = (T)value;
        }
    }

    /// <summary>A named, typed place in scope: an argument, a variable or a delegate argument.</summary>
    public abstract class LocationReference
    {
        public string Name { get; set; }

        public abstract Type Type { get; }

        public Location GetLocation(ActivityContext context) => context.GetLocation(this);
    }

    internal sealed class RuntimeArgument : LocationReference
    {
        private readonly Type type;

        public RuntimeArgument(string name, Type type)
        {
            Name = name;
            this.type = type;
        }

        public override Type Type => type;
    }

    public enum VariableModifiers
    {
        None,
    }

    public abstract class Variable : LocationReference
    {
        public VariableModifiers Modifiers { get; set; }

        internal abstract Location CreateLocation();
    }

    public sealed class Variable<T> : Variable
    {
        public override Type Type => typeof(T);

        internal override Location CreateLocation() => new Location<T>();
    }

    public sealed class DelegateInArgument<T> : LocationReference
    {
        public override Type Type => typeof(T);
    }

    public sealed class ActivityAction<T>
    {
        public string DisplayName { get; set; }

        public DelegateInArgument<T> Argument { get; set; }

        public Activity Handler { get; set; }

        internal void Invoke(ActivityContext context, T argument)
        {
            Handler?.Execute(Argument == null ? context : context.Declare(Argument, new Location<T> { Value = argument }));
        }
    }

    /// <summary>
    /// The scope an activity runs in: the locations declared around it, innermost last, the root
    /// activity whose compiled expressions are evaluated here, and the exception being handled.
    /// </summary>
    public class ActivityContext
    {
        private readonly ActivityContext parent;
        private readonly LocationReference reference;
        private readonly Location location;

        internal ActivityContext(Activity root)
        {
            Root = root;
        }

        private ActivityContext(ActivityContext parent, LocationReference reference, Location location, Exception exception)
        {
            this.parent = parent;
            this.reference = reference;
            this.location = location;
            Root = parent.Root;
            Exception = exception ?? parent.Exception;
        }

        internal Activity Root { get; }

        internal Exception Exception { get; }

        internal ActivityContext Declare(LocationReference reference, Location location) => new ActivityContext(this, reference, location, null);

        internal ActivityContext Handling(Exception exception) => new ActivityContext(this, null, null, exception);

        /// <summary>The location references in scope, outermost first.</summary>
        internal IList<LocationReference> LocationReferences
        {
            get
            {
                var references = new List<LocationReference>();
                for (var context = this; context != null; context = context.parent)
                {
                    if (context.reference != null)
                    {
                        references.Insert(0, context.reference);
                    }
                }
                return references;
            }
        }

        internal Location GetLocation(LocationReference reference)
        {
            for (var context = this; context != null; context = context.parent)
            {
                if (context.reference == reference)
                {
                    return context.location;
                }
            }
            throw new InvalidOperationException($"'{reference.Name}' is not in scope.");
        }
    }

    public static class WorkflowInvoker
    {
        /// <summary>
        /// Sets the in-arguments from inputs by name, runs the activity and returns its
        /// out-arguments by name.
        /// </summary>
        public static IDictionary<string, object> Invoke(Activity workflow, IDictionary<string, object> inputs)
        {
            var context = new ActivityContext(workflow);
            var outputs = new Dictionary<string, Location>();
            foreach (var property in workflow.GetType().GetProperties().Where(p => typeof(Argument).IsAssignableFrom(p.PropertyType)))
            {
                var type = property.PropertyType.GetGenericArguments()[0];
                var location = (Location)Activator.CreateInstance(typeof(Location<>).MakeGenericType(type));
                // Input names that match no in-argument are skipped without error; the runtime's
                // WorkflowInvoker rejects them with an ArgumentException.
                if (typeof(InArgument).IsAssignableFrom(property.PropertyType) && inputs.TryGetValue(property.Name, out var value))
                {
                    location.Value = value;
                }
                if (typeof(OutArgument).IsAssignableFrom(property.PropertyType))
                {
                    outputs.Add(property.Name, location);
                }
                context = context.Declare(new RuntimeArgument(property.Name, type), location);
            }
            workflow.Execute(context);
            return outputs.ToDictionary(output => output.Key, output => output.Value.Value);
        }
    }
}
