// The AxHost wrappers: their multicasters turn each control event into the wrapper's .NET event, and the
// members that forward to the control refuse before the control exists (there is no COM here to create it).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

/// <summary>
/// Two reflection-driven theories over every exported type of the wrapper assembly. Multicasters
/// are checked to raise exactly one matching wrapper event per source method, with arguments and
/// by-ref results carried both ways. Wrappers are checked to refuse forwarding members before their
/// control exists.
/// </summary>
public class AxWrapperTests
{
    /// <summary>
    /// Both data sources and every GetType lookup search only the assembly that holds
    /// AxMSForms.AxCheckBox.
    /// </summary>
    static readonly Assembly Wrappers = typeof(AxMSForms.AxCheckBox).Assembly;

    /// <summary>
    /// Each case is a type's full name, sorted by short name, so the theory cases stay stable
    /// strings rather than Type objects.
    /// </summary>
    public static IEnumerable<object[]> Multicasters() =>
        Wrappers.GetExportedTypes().Where(t => t.Name.EndsWith("EventMulticaster")).OrderBy(t => t.Name).Select(t => new object[] { t.FullName });

    /// <summary>
    /// Every exported AxHost subclass counts as a wrapper, whatever its name.
    /// </summary>
    public static IEnumerable<object[]> WrapperTypes() =>
        Wrappers.GetExportedTypes().Where(t => t.IsSubclassOf(typeof(AxHost))).OrderBy(t => t.Name).Select(t => new object[] { t.FullName });

    [Theory]
    [MemberData(nameof(Multicasters))]
    public void EveryMulticasterMethodRaisesItsWrappersEventOnce(string multicasterName)
    {
        Type multicasterType = Wrappers.GetType(multicasterName, true);
        // Single throws unless the multicaster has exactly one public constructor; its first
        // parameter's type is taken as the wrapper type and created through its parameterless
        // constructor.
        ConstructorInfo constructor = multicasterType.GetConstructors().Single();
        using (var wrapper = (AxHost)Activator.CreateInstance(constructor.GetParameters()[0].ParameterType))
        {
            object multicaster = constructor.Invoke(new object[] { wrapper });
            var raised = new List<(string Event, object Sender, object Args)>();
            Action<object> respond = null;
            // Only events declared on the wrapper itself are hooked, so those inherited from
            // AxHost and Control never appear in raised.
            foreach (EventInfo ev in wrapper.GetType().GetEvents(BindingFlags.Instance | BindingFlags.Public | BindingFlags.DeclaredOnly))
            {
                // Each handler is compiled to the event's exact delegate type. Its second
                // parameter is boxed and passed to one shared Action that records the event name,
                // sender and args, then runs the current respond.
                ParameterExpression sender = Expression.Parameter(typeof(object)), args = Expression.Parameter(ev.EventHandlerType.GetMethod("Invoke").GetParameters()[1].ParameterType);
                Action<object, object> handler = (s, e) => { raised.Add((ev.Name, s, e)); respond?.Invoke(e); };
                ev.AddEventHandler(wrapper, Expression.Lambda(ev.EventHandlerType,
                    Expression.Invoke(Expression.Constant(handler), sender, Expression.Convert(args, typeof(object))), sender, args).Compile());
            }

            // Single fails the case if the multicaster implements zero or several MSForms
            // interfaces.
            Type source = multicasterType.GetInterfaces().Single(i => i.Namespace == "MSForms");
            foreach (MethodInfo method in source.GetMethods())
            {
                ParameterInfo[] parameters = method.GetParameters();
                object[] values = parameters.Select((p, i) => EventProviderTests.Sample(p.ParameterType, i)).ToArray();
                // Invoke writes by-ref results back into values, so this clone keeps what was
                // actually sent.
                object[] sent = (object[])values.Clone();
                // A handler writes a new value to the field of each by-ref argument; the control gets it back.
                respond = e =>
                {
                    // Position + 100 gives each by-ref argument a sample distinct from the one
                    // sent, so a returned value can't pass by coincidence.
                    foreach (ParameterInfo p in parameters.Where(p => p.ParameterType.IsByRef))
                        Field(e, p).SetValue(e, EventProviderTests.Sample(p.ParameterType, p.Position + 100));
                };
                // Cleared per method, so each Assert.Single counts only the events of this call.
                raised.Clear();
                method.Invoke(multicaster, values);

                var call = Assert.Single(raised);
                // The event may carry an Event suffix, as Click does on AxCheckBox, whose handler
                // is ClickEvent.
                Assert.Contains(call.Event, new[] { method.Name, method.Name + "Event" });
                Assert.Same(wrapper, call.Sender);
                Assert.Equal(parameters.Length, call.Args.GetType().GetFields(BindingFlags.Instance | BindingFlags.Public).Length);
                // A by-ref parameter must come back in values holding the handler's new sample.
                // Any other parameter must appear unchanged in the args field of the same name.
                foreach (ParameterInfo p in parameters)
                    Assert.Equal(p.ParameterType.IsByRef ? EventProviderTests.Sample(p.ParameterType, p.Position + 100) : sent[p.Position],
                        p.ParameterType.IsByRef ? values[p.Position] : Field(call.Args, p).GetValue(call.Args));
            }
        }
    }

    [Theory]
    [MemberData(nameof(WrapperTypes))]
    public void EveryForwardingMemberRefusesBeforeTheControlExists(string wrapperName)
    {
        // The wrapper is never sited or given a handle here, so its control is not created.
        using (var wrapper = (AxHost)Activator.CreateInstance(Wrappers.GetType(wrapperName, true)))
        {
            foreach (PropertyInfo property in wrapper.GetType().GetProperties(BindingFlags.Instance | BindingFlags.Public | BindingFlags.DeclaredOnly))
            {
                if (property.GetMethod != null && Forwards(property.GetMethod))
                    Refuses(property.Name, AxHost.ActiveXInvokeKind.PropertyGet, () => property.GetValue(wrapper));
                if (property.SetMethod != null && Forwards(property.SetMethod))
                    Refuses(property.Name, AxHost.ActiveXInvokeKind.PropertySet, () => property.SetValue(wrapper, Default(property.PropertyType)));
            }
            foreach (MethodInfo method in wrapper.GetType().GetMethods(BindingFlags.Instance | BindingFlags.Public | BindingFlags.DeclaredOnly).Where(m => !m.IsSpecialName && Forwards(m)))
                Refuses(method.Name, AxHost.ActiveXInvokeKind.MethodInvoke, () => method.Invoke(wrapper, method.GetParameters().Select(p => Default(p.ParameterType)).ToArray()));
        }
    }

    // The wrapper's own members forward to the control; what it overrides from Control falls back to the base.
    static bool Forwards(MethodInfo method) => method.GetBaseDefinition().DeclaringType == method.DeclaringType;

    static void Refuses(string name, AxHost.ActiveXInvokeKind kind, Action use)
    {
        // Reflection wraps the refusal in TargetInvocationException; only its inner exception is
        // checked.
        var error = Assert.IsType<AxHost.InvalidActiveXStateException>(Assert.Throws<TargetInvocationException>(use).InnerException);
        // Mono's exception keeps the name and kind in these fields, and has no property for them.
        Assert.Equal(name, typeof(AxHost.InvalidActiveXStateException).GetField("mName", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(error));
        // The invoke kind must match too, so a getter that refuses as a setter fails.
        Assert.Equal(kind, typeof(AxHost.InvalidActiveXStateException).GetField("mKind", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(error));
    }

    static object Default(Type type)
    {
        // A by-ref type is unwrapped first, so ref short yields a boxed 0 rather than null.
        if (type.IsByRef) type = type.GetElementType();
        return type.IsValueType ? Activator.CreateInstance(type) : null;
    }

    /// <summary>
    /// IgnoreCase lets a parameter match an args field that differs only in letter case.
    /// </summary>
    static FieldInfo Field(object args, ParameterInfo parameter) =>
        args.GetType().GetField(parameter.Name, BindingFlags.Instance | BindingFlags.Public | BindingFlags.IgnoreCase);
}
