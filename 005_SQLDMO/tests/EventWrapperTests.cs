/*
 * Checks the twelve event wrappers by creating each with Activator after Server.Register, adding
 * and removing handlers through reflection on their add_ and remove_ methods, and raising sink
 * events with Server.Raise. SinkOf pairs each wrapper with its sink interface, whose methods
 * supply the event names and parameter types. Wrappers and Events turn that table into theory
 * rows. Recorder compiles a handler of the exact delegate type for any event, and ArgumentsOf
 * builds the values that a handler must then receive unchanged.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using SQLDMOServer;
using Xunit;

namespace SQLDMO.Tests
{
    // The twelve event wrappers, run against the stand-in for the COM server. A handler is added
    // and removed through the wrapper's own add_X and remove_X methods: the accessors of its
    // events, or the methods that BulkCopy, SQLServer and Transfer declare.
    public class EventWrapperTests
    {
        /// <summary>
        /// Two wrappers share each sink, and every method of a sink is an event under test, so a
        /// new wrapper needs an entry here as well as in Server's class table.
        /// </summary>
        static readonly Dictionary<Type, Type> SinkOf = new Dictionary<Type, Type>
        {
            { typeof(Backup), typeof(BackupSink) }, { typeof(Backup2), typeof(BackupSink) },
            { typeof(BulkCopy), typeof(BulkCopySink) }, { typeof(BulkCopy2), typeof(BulkCopySink) },
            { typeof(Replication), typeof(ReplicationSink) }, { typeof(Replication2), typeof(ReplicationSink) },
            { typeof(Restore), typeof(RestoreSink) }, { typeof(Restore2), typeof(RestoreSink) },
            { typeof(SQLServer), typeof(ServerSink) }, { typeof(SQLServer2), typeof(ServerSink) },
            { typeof(Transfer), typeof(TransferSink) }, { typeof(Transfer2), typeof(TransferSink) },
        };

        public EventWrapperTests()
        {
            // xUnit builds a fresh instance for each test, so the factory is set before any
            // wrapper is created.
            Server.Register();
        }

        public static IEnumerable<object[]> Wrappers()
        {
            return SinkOf.Keys.Select(wrapper => new object[] { wrapper });
        }

        public static IEnumerable<object[]> Events()
        {
            // Gives one row per wrapper and sink method, for example (Backup, "PercentComplete").
            return SinkOf.SelectMany(pair => pair.Value.GetMethods().Select(m => new object[] { pair.Key, m.Name }));
        }

        static void Add(object wrapper, string eventName, Delegate handler)
        {
            // With no such method GetMethod gives null and Invoke throws, which fails the test. An
            // exception thrown by the accessor reaches the test wrapped in
            // TargetInvocationException.
            wrapper.GetType().GetMethod("add_" + eventName).Invoke(wrapper, new object[] { handler });
        }

        static void Remove(object wrapper, string eventName, Delegate handler)
        {
            wrapper.GetType().GetMethod("remove_" + eventName).Invoke(wrapper, new object[] { handler });
        }

        // A handler for the event that notes the arguments of each call, and answers true where the
        // event returns bool.
        static Delegate Recorder(object wrapper, string eventName, List<object[]> calls)
        {
            // Takes the delegate type from the add_ accessor's parameter so the handler matches
            // what the wrapper accepts.
            var type = wrapper.GetType().GetMethod("add_" + eventName).GetParameters()[0].ParameterType;
            var invoke = type.GetMethod("Invoke");
            var parameters = invoke.GetParameters().Select(p => Expression.Parameter(p.ParameterType)).ToArray();
            // Boxes each argument into an object[] and appends it to calls, one entry per raise.
            Expression body = Expression.Call(Expression.Constant(calls), typeof(List<object[]>).GetMethod("Add"),
                Expression.NewArrayInit(typeof(object), parameters.Select(p => Expression.Convert(p, typeof(object)))));
            // The block's value is its last expression. Without it a void body would not fit a
            // bool-returning delegate, and Expression.Lambda would throw.
            if (invoke.ReturnType == typeof(bool))
                body = Expression.Block(body, Expression.Constant(true));
            return Expression.Lambda(type, body, parameters).Compile();
        }

        static object[] ArgumentsOf(Type wrapper, string eventName)
        {
            // Strings get the event name plus " message", and other parameters get their
            // zero-based position plus 40. PercentComplete(string, int) gets {"PercentComplete
            // message", 41}, so swapped or dropped arguments fail the comparison.
            return SinkOf[wrapper].GetMethod(eventName).GetParameters()
                .Select(p => p.ParameterType == typeof(string) ? (object) (eventName + " message") : p.Position + 40)
                .ToArray();
        }

        static string FirstEvent(Type wrapper)
        {
            // Serves tests that need just one event of the wrapper, whichever that is.
            return SinkOf[wrapper].GetMethods()[0].Name;
        }

        [Theory]
        [InlineData(typeof(Backup))]
        [InlineData(typeof(Backup2))]
        public void SQLBackupReportsItsProgressThenCompletion(Type type)
        {
            // The event-interface cast gives access to the events, and the _Backup cast reaches
            // SQLBackup on the same object.
            var backup = (BackupSink_Event) Activator.CreateInstance(type);
            var seen = new List<string>();
            backup.PercentComplete += (message, percent) => seen.Add("PercentComplete " + percent);
            backup.Complete += message => seen.Add("Complete");

            ((_Backup) backup).SQLBackup(new SQLServer());

            // Matches BackupObject.SQLBackup, which raises 50, then 100, then Complete.
            Assert.Equal(new[] { "PercentComplete 50", "PercentComplete 100", "Complete" }, seen);
        }

        [Theory]
        [MemberData(nameof(Events))]
        public void AnAddedHandlerReceivesItsEventWithItsArguments(Type type, string eventName)
        {
            var wrapper = Activator.CreateInstance(type);
            var calls = new List<object[]>();
            Add(wrapper, eventName, Recorder(wrapper, eventName, calls));
            var arguments = ArgumentsOf(type, eventName);

            Server.Raise(wrapper, eventName, arguments);

            // Exactly one recorded call, holding the raised values in their order.
            Assert.Equal(new[] { arguments }, calls);
        }

        [Theory]
        [MemberData(nameof(Wrappers))]
        public void ARemovedHandlerNoLongerReceivesWhileAnotherStays(Type type)
        {
            var wrapper = Activator.CreateInstance(type);
            var eventName = FirstEvent(type);
            List<object[]> removedCalls = new List<object[]>(), keptCalls = new List<object[]>();
            var removed = Recorder(wrapper, eventName, removedCalls);
            Add(wrapper, eventName, removed);
            Add(wrapper, eventName, Recorder(wrapper, eventName, keptCalls));
            // Removes the handler that was added first, while the second stays attached.
            Remove(wrapper, eventName, removed);

            var answers = Server.Raise(wrapper, eventName, ArgumentsOf(type, eventName));

            Assert.Empty(removedCalls);
            Assert.Single(keptCalls);
            // Raise returns one answer per advised sink, so a single answer shows that just one
            // sink is still connected.
            Assert.Single(answers);
        }

        [Theory]
        [MemberData(nameof(Wrappers))]
        public void AfterTheLastHandlerIsRemovedANewAddConnectsAgain(Type type)
        {
            var wrapper = Activator.CreateInstance(type);
            var eventName = FirstEvent(type);
            var calls = new List<object[]>();
            var handler = Recorder(wrapper, eventName, calls);
            Add(wrapper, eventName, handler);
            Remove(wrapper, eventName, handler);
            // No answers means the last remove left no sink advised.
            Assert.Empty(Server.Raise(wrapper, eventName, ArgumentsOf(type, eventName)));

            Add(wrapper, eventName, handler);
            // A single call in total proves that the earlier raise reached nothing and that the
            // re-add advised a sink again.
            Server.Raise(wrapper, eventName, ArgumentsOf(type, eventName));

            Assert.Single(calls);
        }

        [Theory]
        [MemberData(nameof(Events))]
        public void RemovingAHandlerBeforeAnyAddOrAfterTheLastRemoveDoesNothing(Type type, string eventName)
        {
            var wrapper = Activator.CreateInstance(type);
            var calls = new List<object[]>();
            var handler = Recorder(wrapper, eventName, calls);
            // A remove with nothing added, and another after the last remove, must not throw or
            // leave state that blocks the next add.
            Remove(wrapper, eventName, handler);
            Add(wrapper, eventName, handler);
            Remove(wrapper, eventName, handler);
            Remove(wrapper, eventName, handler);

            Add(wrapper, eventName, handler);
            Server.Raise(wrapper, eventName, ArgumentsOf(type, eventName));

            Assert.Single(calls);
        }

        [Theory]
        [InlineData(typeof(SQLServer), "ConnectionBroken")]
        [InlineData(typeof(SQLServer), "QueryTimeout")]
        [InlineData(typeof(SQLServer2), "ConnectionBroken")]
        [InlineData(typeof(SQLServer2), "QueryTimeout")]
        public void ABoolEventsResultReachesTheHost(Type type, string eventName)
        {
            var wrapper = Activator.CreateInstance(type);
            Add(wrapper, eventName, Recorder(wrapper, eventName, new List<object[]>()));
            // A helper advised for another event answers false.
            Add(wrapper, "CommandSent", Recorder(wrapper, "CommandSent", new List<object[]>()));

            // Raise calls the event on every advised sink in advise order, so the handler for
            // eventName answers first with true.
            Assert.Equal(new object[] { true, false }, Server.Raise(wrapper, eventName, ArgumentsOf(type, eventName)));
        }
    }
}
