/*
 * Declares the managed view of a COM connection-information object. Through it, .NET code can read
 * and set a user name, password, attribute property bag, kind and handler number, and can clone,
 * copy, compare and match these objects. Every member is an InternalCall stub: the runtime
 * forwards each call through the interface's vtable to the native object, passing strings as BSTRs
 * and objects as COM interface pointers. ISCRConnectionInfos holds these objects. Clone, CopyTo,
 * Equals and ClassName use the same dispatch IDs, 0x3e9 to 0x3ec, on all three interfaces here.
 */
namespace CrystalPrintControlLib
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// TypeLibType marks a dual, dispatchable interface, so members can be reached through the
    /// vtable or IDispatch. Vtable order must match the type library exactly: reordering, adding or
    /// removing members here shifts every later slot.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("FD51A713-3F89-11D3-A682-000000000000")]
    [ComImport]
    public interface ISCRConnectionInfo
    {
        /// <summary>
        /// Returns a new COM object. The DeepClone flag is passed unchanged to the native
        /// implementation, which decides what gets duplicated.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x3e9)]
        ISCRConnectionInfo Clone([In] bool DeepClone);
        [DispId(0x3ea)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CopyTo([In, MarshalAs(UnmanagedType.Interface)] ISCRConnectionInfo ConnectionInfo, [In] bool DeepCopy);
        /// <summary>
        /// This overload takes ISCRConnectionInfo. An argument typed as this interface binds here
        /// and runs the native comparison. An argument typed as object binds to object.Equals
        /// instead, which compares the managed wrappers.
        /// </summary>
        [DispId(0x3eb)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Equals([In, MarshalAs(UnmanagedType.Interface)] ISCRConnectionInfo ConnectionInfo);
        [DispId(0x3ec)]
        string ClassName { [return: MarshalAs(UnmanagedType.BStr)] [DispId(0x3ec)][MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(1)]
        string UserName { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1)][MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(1)][MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(2)]
        string Password { [DispId(2)][MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(2)][MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(5)]
        ISCRPropertyBag Attributes { [return: MarshalAs(UnmanagedType.Interface)] [DispId(5)][MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(5)][MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(6)]
        CrConnectionInfoKindEnum Kind { [DispId(6)][MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(6)][MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        /// <summary>
        /// Kept apart from Equals: it has its own dispatch ID and an extra completeMatching flag,
        /// which the native side interprets.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        bool IsMatch([In, MarshalAs(UnmanagedType.Interface)] ISCRConnectionInfo info, [In] bool completeMatching);
        /// <summary>
        /// A plain 32-bit integer with read and write accessors. Nothing here checks or converts
        /// the value before it reaches the native object.
        /// </summary>
        [DispId(8)]
        int DBConnHandler { [DispId(8)][MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][DispId(8)][param: In] set; }
        /// <summary>
        /// The reserved members hold vtable slots and are hidden from browsers.
        /// They must stay in place and in this order even though nothing calls them, or the members
        /// before them bind to the wrong slots.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000f)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved8();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0x60020010)]
        void reserved7();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020011)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved6();
        [DispId(0x60020012)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved5();
        [DispId(0x60020013)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved4();
        [DispId(0x60020014)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved3();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0x60020015)]
        void reserved2();
        [DispId(0x60020016)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved1();
    }
}
