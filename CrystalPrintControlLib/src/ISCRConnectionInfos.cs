/*
 * Declares the COM collection that holds ISCRConnectionInfo objects, so .NET code can index,
 * count, add, insert, remove and search entries and walk them with foreach. Calls go straight to
 * the native collection through the vtable, so index bounds and ordering are enforced there, not
 * here. Enumeration returns a COM enumerator, which a custom marshaler wraps as an IEnumerator.
 */
namespace CrystalPrintControlLib
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [Guid("DEB61295-CFB9-11D3-9DD9-00902741EE80")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface ISCRConnectionInfos : IEnumerable
    {
        [DispId(0x3e9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        ISCRConnectionInfos Clone([In] bool DeepClone);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3ea)]
        void CopyTo([In, MarshalAs(UnmanagedType.Interface)] ISCRConnectionInfos ConnectionInfos, [In] bool DeepCopy);
        [DispId(0x3eb)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Equals([In, MarshalAs(UnmanagedType.Interface)] ISCRConnectionInfos ConnectionInfos);
        [DispId(0x3ec)]
        string ClassName { [return: MarshalAs(UnmanagedType.BStr)] [DispId(0x3ec)][MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Dispatch ID -4 is the standard new-enumerator ID. The custom marshaler turns the
        /// returned IEnumVARIANT into an IEnumerator. Because the method is declared on this
        /// interface itself, foreach over an ISCRConnectionInfos binds to it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        IEnumerator GetEnumerator();
        /// <summary>
        /// Dispatch ID 0 makes this the default member, so late-bound callers can index the
        /// collection without naming a property. Whether indexes start at zero or one is decided by
        /// the native side.
        /// </summary>
        [DispId(0)]
        ISCRConnectionInfo this[[In] int Index] { [MethodImpl(MethodImplOptions.InternalCall)][DispId(0)][return: MarshalAs(UnmanagedType.Interface)] get; [DispId(0)][MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(0x3f2)]
        int Count { [DispId(0x3f2)][MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3f3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] ISCRConnectionInfo ConnectionInfo);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3f4)]
        void Remove([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3f5)]
        void Insert([In] int Index, [In, MarshalAs(UnmanagedType.Interface)] ISCRConnectionInfo ConnectionInfo);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3f6)]
        void RemoveAll();
        [DispId(0x3f7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EnsureCapacity([In] int MaxCapacity);
        /// <summary>
        /// Returns whatever integer the native search produces; the value for an entry that is not
        /// found is not defined in this declaration.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3f8)]
        int FindIndexOf([In, MarshalAs(UnmanagedType.Interface)] ISCRConnectionInfo ConnectionInfo);
    }
}
