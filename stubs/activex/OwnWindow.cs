// Stand-in for the ActiveX hosting that Mono lacks: off Windows AxHost cannot create its control's
// window (its CreateHandle throws NotSupportedException, its SetVisibleCore
// NotImplementedException), so the wrappers take a plain window of their own through Control's
// own methods, passing over AxHost's overrides.
using System;
using System.Reflection;
using System.Reflection.Emit;
using System.Windows.Forms;

namespace ActiveXStandIns
{
    internal static class OwnWindow
    {
        /// <summary>True where AxHost can host no ActiveX control.</summary>
        internal static readonly bool OffWindows = Environment.OSVersion.Platform == PlatformID.Unix || Environment.OSVersion.Platform == PlatformID.MacOSX;

        private static readonly Action<Control> createHandle = (Action<Control>)ControlMethod("CreateHandle", typeof(Action<Control>));

        private static readonly Action<Control, bool> setVisibleCore = (Action<Control, bool>)ControlMethod("SetVisibleCore", typeof(Action<Control, bool>));

        internal static void Create(Control control)
        {
            createHandle(control);
        }

        internal static void Hide(Control control)
        {
            setVisibleCore(control, false);
        }


        /// <summary>A call of Control's own method, not the override, which C# cannot write.</summary>
        private static Delegate ControlMethod(string name, Type delegateType)
        {
            MethodInfo target = typeof(Control).GetMethod(name, BindingFlags.Instance | BindingFlags.NonPublic);
            MethodInfo invoke = delegateType.GetMethod("Invoke");
            Type[] parameters = Array.ConvertAll(invoke.GetParameters(), p => p.ParameterType);
            DynamicMethod method = new DynamicMethod(name, invoke.ReturnType, parameters, typeof(Control), true);
            ILGenerator il = method.GetILGenerator();
            for (short i = 0; i < parameters.Length; i++)
            {
                il.Emit(OpCodes.Ldarg, i);
            }
            il.Emit(OpCodes.Call, target);
            il.Emit(OpCodes.Ret);
            return method.CreateDelegate(delegateType);
        }
    }
}
