// Stand-in for the workflow runtime's control-flow activities (System.Activities.Statements).
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.ExceptionServices;

namespace System.Activities.Statements
{
    public sealed class Sequence : Activity
    {
        public Collection<Activity> Activities { get; } = new Collection<Activity>();

        public Collection<Variable> Variables { get; } = new Collection<Variable>();

        internal override void Execute(ActivityContext context)
        {
            foreach (var variable in Variables)
            {
                context = context.Declare(variable, variable.CreateLocation());
            }
            foreach (var activity in Activities)
            {
                activity.Execute(context);
            }
        }
    }

    public sealed class If : Activity
    {
        public InArgument<bool> Condition { get; set; }

        public Activity Then { get; set; }

        public Activity Else { get; set; }

        internal override void Execute(ActivityContext context)
        {
            (Condition.Get(context) ? Then : Else)?.Execute(context);
        }
    }

    public sealed class Assign : Activity
    {
        public OutArgument To { get; set; }

        public InArgument Value { get; set; }

        internal override void Execute(ActivityContext context)
        {
            To.GetLocation(context).Value = Value.GetValue(context);
        }
    }

    public abstract class Catch
    {
        internal abstract bool Handles(Exception exception);

        internal abstract void Execute(ActivityContext context, Exception exception);
    }

    public sealed class Catch<TException> : Catch where TException : Exception
    {
        public ActivityAction<TException> Action { get; set; }

        internal override bool Handles(Exception exception) => exception is TException;

        internal override void Execute(ActivityContext context, Exception exception)
        {
            Action?.Invoke(context.Handling(exception), (TException)exception);
        }
    }

    public sealed class TryCatch : Activity
    {
        public Collection<Catch> Catches { get; } = new Collection<Catch>();

        public Activity Try { get; set; }

        public Activity Finally { get; set; }

        internal override void Execute(ActivityContext context)
        {
            try
            {
                Try?.Execute(context);
            }
            catch (Exception exception)
            {
                // Takes the first catch in collection order whose type matches; the TryCatch of
                // the workflow runtime runs the catch with the most derived matching exception
                // type, whatever its position.
                var handler = Catches.FirstOrDefault(c => c.Handles(exception));
                if (handler == null)
                {
                    throw;
                }
                handler.Execute(context, exception);
            }
            finally
            {
                Finally?.Execute(context);
            }
        }
    }

    /// <summary>Throws the exception that the enclosing catch is handling, the same object.</summary>
    public sealed class Rethrow : Activity
    {
        internal override void Execute(ActivityContext context)
        {
            ExceptionDispatchInfo.Throw(context.Exception);
        }
    }
}
