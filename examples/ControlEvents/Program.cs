// Start of the C# interop libraries: a control's events reach .NET handlers through the interop event
// providers, joined as the runtime joins them, on the stand-in control of stubs/ConnectionPoints.
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using ConnectionPoints;

static class Program
{
    static void Main()
    {
        var control = new StandInControl();

        // Common controls: a progress bar's MouseDown.
        var progressBar = Provider<MSComctlLib.IProgressBarEvents_Event>(control);
        MSComctlLib.IProgressBarEvents_MouseDownEventHandler onMouseDown =
            (button, shift, x, y) => Console.WriteLine($"ProgressBar MouseDown: Button={button} Shift={shift} x={x} y={y}");
        progressBar.MouseDown += onMouseDown;
        Fire<MSComctlLib.IProgressBarEvents>(control, sink => sink.MouseDown(1, 4, 30, 40));
        progressBar.MouseDown -= onMouseDown;
        Console.WriteLine($"ProgressBar connections after the handler is removed: {control.Sinks(typeof(MSComctlLib.IProgressBarEvents).GUID).Count}");
        ((IDisposable)progressBar).Dispose();

        // Forms 2.0: a check box's MouseUp.
        var checkBox = Provider<MSForms.MdcCheckBoxEvents_Event>(control);
        MSForms.MdcCheckBoxEvents_MouseUpEventHandler onMouseUp =
            (button, shift, x, y) => Console.WriteLine($"CheckBox MouseUp: Button={button} Shift={shift} X={x} Y={y}");
        checkBox.MouseUp += onMouseUp;
        Fire<MSForms.MdcCheckBoxEvents>(control, sink => sink.MouseUp(2, 1, 12.5f, 7.25f));
        checkBox.MouseUp -= onMouseUp;
        Console.WriteLine($"CheckBox connections after the handler is removed: {control.Sinks(typeof(MSForms.MdcCheckBoxEvents).GUID).Count}");
        ((IDisposable)checkBox).Dispose();

        // AxMSForms wrappers: the control's connection point calls the wrapper's multicaster, which raises
        // the wrapper's .NET events. Here the calls are made as the connection point makes them.
        using (var box = new AxMSForms.AxCheckBox())
        using (var text = new AxMSForms.AxTextBox())
        {
            box.ClickEvent += (sender, e) => Console.WriteLine($"AxCheckBox Click, sender {sender.GetType().Name}");
            text.KeyDownEvent += (sender, e) => Console.WriteLine($"AxTextBox KeyDown: KeyCode={e.keyCode} Shift={e.shift}");
            text.Change += (sender, e) => Console.WriteLine($"AxTextBox Change, sender {sender.GetType().Name}");
            MSForms.MdcCheckBoxEvents boxEvents = new AxMSForms.AxCheckBoxEventMulticaster(box);
            boxEvents.Click();
            MSForms.MdcTextEvents textEvents = new AxMSForms.AxTextBoxEventMulticaster(text);
            textEvents.KeyDown(new KeyCode(65), 1);
            textEvents.Change();
            try
            {
                Console.WriteLine(text.SelText);
            }
            catch (System.Windows.Forms.AxHost.InvalidActiveXStateException error)
            {
                Console.WriteLine($"AxTextBox.SelText before its control exists: {error.GetType().Name} ({error})");
            }
        }
    }

    // The key code object that the control hands to a key event.
    class KeyCode : MSForms.ReturnInteger
    {
        readonly int code;
        public KeyCode(int code) => this.code = code;
        public override string ToString() => code.ToString();
    }

    // What the runtime does on the first handler for an X_Event interface: its ComEventInterface attribute
    // names the provider, which is made on the control object.
    static T Provider<T>(object control)
    {
        var join = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(T), typeof(ComEventInterfaceAttribute));
        return (T)Activator.CreateInstance(join.EventProvider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, new[] { control }, null);
    }

    // What the control does when an event happens: it calls each sink advised on the source interface.
    static void Fire<TSource>(StandInControl control, Action<TSource> raise)
    {
        foreach (TSource sink in control.Sinks(typeof(TSource).GUID).Values)
            raise(sink);
    }
}
