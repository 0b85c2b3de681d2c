/*
 * Declares a COM interop collection of visual attributes that supports adding, inserting,
 * removing, searching and enumerating. Each member is an external call sent to the COM object by
 * its DispId. The enumerator returned under DispId -4 is turned into a .NET IEnumerator by a
 * custom marshaler, which lets foreach walk the collection.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace Esprit{
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("4193520B-2C22-43a0-96A8-FE722136731A")]
	public interface IVisualAttributes : IEnumerable {

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(1)] 
		void Add([In, MarshalAsAttribute(UnmanagedType.Interface)] VisualAttribute pVal); 

		/// <summary>
		/// The argument is marshaled as a VARIANT, so the COM side receives whatever value type the
		/// caller puts in the object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(3)] 
		void Remove([In, MarshalAsAttribute(UnmanagedType.Struct)] object IndexOrObject); 

		[return: MarshalAsAttribute(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4)] 
		new IEnumerator GetEnumerator(); 

		/// <summary>
		/// Find takes any object as an IDispatch pointer and returns the matching attribute as an
		/// interface pointer.
		/// </summary>
		[return: MarshalAsAttribute(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(6)] 
		VisualAttribute Find([In, MarshalAsAttribute(UnmanagedType.IDispatch)] object TheObject); 

		[return: MarshalAsAttribute(UnmanagedType.I4)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(7)] 
		int IndexOf([In, MarshalAsAttribute(UnmanagedType.Interface)] VisualAttribute VisualAttribute); 

		/// <summary>
		/// Contains is marshaled as a VARIANT_BOOL, the two-byte COM boolean, rather than a
		/// four-byte Win32 BOOL.
		/// </summary>
		[return: MarshalAsAttribute(UnmanagedType.VariantBool)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(8)] 
		bool Contains([In, MarshalAsAttribute(UnmanagedType.Interface)] VisualAttribute VisualAttribute); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(9)] 
		void RemoveAll(); 

		/// <summary>
		/// The index is passed as a four-byte integer, and the attribute is passed as an interface
		/// pointer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(10)] 
		void Insert([In, MarshalAsAttribute(UnmanagedType.I4)] int Index, [In, MarshalAsAttribute(UnmanagedType.Interface)] VisualAttribute pVal); 

	}
}
