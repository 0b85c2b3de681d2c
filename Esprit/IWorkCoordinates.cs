/*
 * Declares a COM interop collection of work coordinates that can enumerate, add by name, remove,
 * and load from or store to a file. Open returns an Array and Save takes one by reference, so the
 * two exchange their data as a SAFEARRAY.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace Esprit{
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("66DBC31B-F8B3-4e4e-98F3-197354D54BA2")]
	public interface IWorkCoordinates : IEnumerable {

		/// <summary>
		/// This enumerator is not marked FRestricted, so type browsers still list it.
		/// </summary>
		[return: MarshalAsAttribute(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(-4)] 
		new IEnumerator GetEnumerator(); 

		[return: MarshalAsAttribute(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(3)] 
		WorkCoordinate Add([In, MarshalAsAttribute(UnmanagedType.BStr)] string Name); 

		/// <summary>
		/// The argument travels as a VARIANT, so one parameter can carry different value types.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(5)] 
		void Remove([In, MarshalAsAttribute(UnmanagedType.Struct)] object NameOrIndex); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(6)] 
		Array Open([In, MarshalAsAttribute(UnmanagedType.BStr)] string File); 

		/// <summary>
		/// The array is passed by reference as a SAFEARRAY, followed by the file name as a BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(7)] 
		void Save([In] ref Array pVal, [In, MarshalAsAttribute(UnmanagedType.BStr)] string File); 

	}
}
