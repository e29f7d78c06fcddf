// The event providers, joined to their X_Event interface as the runtime joins them (its ComEventInterface
// attribute), on the stand-in control: handlers connect, receive the control's events and disconnect.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;
using System.Runtime.InteropServices;
using ConnectionPoints;
using Xunit;

public class EventProviderTests
{
    public static IEnumerable<object[]> EventInterfaces() =>
        new[] { typeof(MSForms.MdcCheckBoxEvents_Event).Assembly, typeof(MSComctlLib.IProgressBarEvents_Event).Assembly }
            .SelectMany(a => a.GetExportedTypes())
            .Where(t => t.IsInterface && t.IsDefined(typeof(ComEventInterfaceAttribute), false))
            .OrderBy(t => t.FullName)
            .Select(t => new object[] { t.FullName + ", " + t.Assembly.GetName().Name });

    [Theory]
    [MemberData(nameof(EventInterfaces))]
    public void EveryEventConnectsRelaysAndDisconnects(string eventInterfaceName)
    {
        Type eventInterface = Type.GetType(eventInterfaceName, true);
        var join = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(eventInterface, typeof(ComEventInterfaceAttribute));
        Guid iid = join.SourceInterface.GUID;
        var control = new StandInControl();
        object provider = Activator.CreateInstance(join.EventProvider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, new object[] { control }, null);

        foreach (EventInfo ev in eventInterface.GetEvents())
        {
            var first = new Recorder(ev.EventHandlerType);
            var second = new Recorder(ev.EventHandlerType);
            // Removing a handler while none is connected (before the first add, after the last remove) changes nothing.
            ev.RemoveEventHandler(provider, first.Handler);
            ev.AddEventHandler(provider, first.Handler);
            int firstCookie = Assert.Single(control.Sinks(iid)).Key;
            ev.AddEventHandler(provider, second.Handler);
            int secondCookie = control.Sinks(iid).Keys.Single(c => c != firstCookie);

            // The control raises the event on the sink of the first handler only.
            MethodInfo method = join.SourceInterface.GetMethod(ev.Name);
            object[] args = method.GetParameters().Select((p, i) => Sample(p.ParameterType, i)).ToArray();
            object[] sent = (object[])args.Clone();
            method.Invoke(control.Sinks(iid)[firstCookie], args);
            Assert.Equal(sent, Assert.Single(first.Calls));
            Assert.Empty(second.Calls);
            // What a handler writes to a by-ref argument goes back to the control.
            Assert.Equal(method.GetParameters().Select((p, i) => p.ParameterType.IsByRef ? Sample(p.ParameterType, i + 100) : sent[i]), args);

            ev.RemoveEventHandler(provider, first.Handler);
            Assert.Equal(new[] { secondCookie }, control.Sinks(iid).Keys);
            ev.RemoveEventHandler(provider, second.Handler);
            Assert.Empty(control.Sinks(iid));
        }

        // Dispose unadvises every handler still connected.
        foreach (EventInfo ev in eventInterface.GetEvents())
            ev.AddEventHandler(provider, new Recorder(ev.EventHandlerType).Handler);
        Assert.Equal(eventInterface.GetEvents().Length, control.Sinks(iid).Count);
        ((IDisposable)provider).Dispose();
        Assert.Empty(control.Sinks(iid));
    }

    // A value of the type, different for each position; null where the test cannot make one (a COM interface).
    internal static object Sample(Type type, int position)
    {
        if (type.IsByRef) type = type.GetElementType();
        if (type == typeof(string)) return "text" + position;
        if (type.IsEnum) { Array values = Enum.GetValues(type); return values.Length == 0 ? Enum.ToObject(type, position) : values.GetValue(position % values.Length); }
        if (type == typeof(bool)) return position % 2 == 0;
        if (type.IsPrimitive) return Convert.ChangeType(position + 2, type);
        if (type == typeof(object)) return "object" + position;
        return null;
    }

    // A handler of any delegate type that records its arguments and writes a new value to each by-ref one.
    class Recorder
    {
        public readonly List<object[]> Calls = new List<object[]>();
        public readonly Delegate Handler;

        public Recorder(Type delegateType)
        {
            ParameterInfo[] parameters = delegateType.GetMethod("Invoke").GetParameters();
            ParameterExpression[] args = parameters.Select(p => Expression.Parameter(p.ParameterType, p.Name)).ToArray();
            var body = new List<Expression>
            {
                Expression.Call(Expression.Constant(this), typeof(Recorder).GetMethod(nameof(Record)),
                    Expression.NewArrayInit(typeof(object), args.Select(a => Expression.Convert(a, typeof(object)))))
            };
            body.AddRange(args.Where(a => a.IsByRef).Select(a => Expression.Assign(a, Expression.Constant(Sample(a.Type, Array.IndexOf(args, a) + 100), a.Type))));
            Handler = Expression.Lambda(delegateType, Expression.Block(body), args).Compile();
        }

        public void Record(object[] args) => Calls.Add(args);
    }
}
