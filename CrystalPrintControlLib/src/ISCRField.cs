/*
 * Declares the COM field object. Through it, .NET code can read and set a field's name, value
 * type, length, description and heading text, and read its kind, recurring flag, formula form and
 * locale-dependent names. Each member forwards through the vtable to the native object, so the
 * declaration order must match the type library, including the hidden reserved slots between Name
 * and Type and after UseCount. Names that take a locale argument are reached through an indexer
 * and two getter methods rather than ordinary properties. This is because C# lets only indexers
 * take parameters, and all indexers on a type share one name.
 */
namespace CrystalPrintControlLib
{
    using CrystalReportsDataDefModelLib;
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [Guid("86ACA0B9-3E06-11D3-9169-00902741EE7C")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface ISCRField
    {
        [DispId(0x3e9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        ISCRField Clone([In] bool DeepClone);
        [DispId(0x3ea)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CopyTo([In, MarshalAs(UnmanagedType.Interface)] ISCRField Field, [In] bool DeepCopy);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3eb)]
        bool Equals([In, MarshalAs(UnmanagedType.Interface)] ISCRField Field);
        [DispId(0x3ec)]
        string ClassName { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3ec)] get; }
        [DispId(3)]
        string Name { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)][return: MarshalAs(UnmanagedType.BStr)] get; [DispId(3)][MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// These four hidden stubs sit between Name and Type so that Type and every later member
        /// land on the vtable slots the native object expects. Removing them would shift each of
        /// those calls onto the wrong entry.
        /// </summary>
        [DispId(0x60020006)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved12();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020007), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved11();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020008), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved10();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020009), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved9();
        [DispId(6)]
        CrFieldValueTypeEnum Type { [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] get; [DispId(6)][MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(7)]
        int Length { [DispId(7)][MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(7)][MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(9)]
        string Description { [MethodImpl(MethodImplOptions.InternalCall), DispId(9)][return: MarshalAs(UnmanagedType.BStr)] get; [DispId(9)][MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// IsRecurring, FormulaForm and Kind have getters only, so there is no vtable entry to
        /// assign through and code that sets them does not compile.
        /// </summary>
        [DispId(10)]
        bool IsRecurring { [DispId(10)][MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(11)]
        string FormulaForm { [MethodImpl(MethodImplOptions.InternalCall), DispId(11)][return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// IndexerName exposes this indexer as the ShortName property. C# callers write
        /// field[locale], while late-bound callers see a ShortName member that takes a locale.
        /// </summary>
        [IndexerName("ShortName")]
        [DispId(12)]
        string this[[In] CeLocale Locale] { [MethodImpl(MethodImplOptions.InternalCall), DispId(12)][return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// Declared as a SpecialName method because C# cannot name a second parameterized property,
        /// so callers invoke get_LongName(locale) directly.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_LongName([In] CeLocale Locale);
        /// <summary>
        /// Follows the same pattern as get_LongName but takes two arguments: the display-name type
        /// first, then the locale, matching the native parameter order.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(14)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string get_DisplayName([In] CrFieldDisplayNameTypeEnum DisplayNameType, [In] CeLocale Locale);
        [DispId(16)]
        CrFieldKindEnum Kind { [MethodImpl(MethodImplOptions.InternalCall), DispId(16)] get; }
        [DispId(17)]
        string HeadingText { [DispId(17)][MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)] get; [DispId(17)][MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Both accessors are hidden from type browsers, though code here can still call them like
        /// any other member; UseCount below is hidden the same way.
        /// </summary>
        [DispId(18)]
        ISCRPropertyBag Attributes { [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall), DispId(18)][return: MarshalAs(UnmanagedType.Interface)] get; [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(18)][MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(19)]
        int UseCount { [DispId(19)][TypeLibFunc(TypeLibFuncFlags.FHidden)][MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(19)][MethodImpl(MethodImplOptions.InternalCall)][TypeLibFunc(TypeLibFuncFlags.FHidden)][param: In] set; }
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002001c), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved6();
        [DispId(0x6002001d), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void reserved5();
        [DispId(0x6002001e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void reserved4();
        [DispId(0x6002001f)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void reserved3();
        [DispId(0x60020020)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void reserved2();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x60020021)]
        void reserved1();
    }
}
