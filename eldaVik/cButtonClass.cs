/*
 * Declares a COM class whose members are extern InternalCall stubs, so each call on a cButtonClass
 * instance is forwarded to the unmanaged button object. It implements both _cButton and cButton,
 * and ClassInterfaceType.None means no additional class interface is produced for it.
 */
namespace eldaVik
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("E024B716-6308-4B02-90B9-4A193F0F75C5"), ClassInterface(ClassInterfaceType.None)]
    public class cButtonClass : _cButton, cButton
    {
        [SpecialName, DispId(0x68030008), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern cCommandBar get_Bar();
        /// <summary>
        /// Let and Set share the Bar dispatch id and pass the bar by reference.
        /// </summary>
        [DispId(0x68030008), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void let_Bar([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar p0);
        [DispId(0x68030008), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Bar([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar p0);
        /// <summary>
        /// Marshalled as IDispatch, so the value is a late-bound COM object rather than a typed
        /// interface.
        /// </summary>
        [SpecialName, DispId(0x68030000), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object get_PanelControl();
        [DispId(0x68030000), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void let_PanelControl([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030000)]
        public virtual extern void set_PanelControl([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object p0);
        /// <summary>
        /// Key has only a getter and comes back as a BSTR string.
        /// </summary>
        [DispId(0x68030004)]
        public virtual extern string Key { [DispId(0x68030004), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }
}
