/*
 * Declares a COM interop collection of windows that can add a named window, remove one, enumerate
 * them and arrange them. The enumerator under DispId -4 is converted to an IEnumerator by a custom
 * marshaler, so foreach works over it.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;
using EspritConstants;

namespace Esprit{
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("0426E912-B61D-42bf-AA6D-A4344CEFFECE")]
	public interface IWindows : IEnumerable {

		/// <summary>
		/// The name is marshaled as a BSTR, and the new window comes back as an interface pointer.
		/// </summary>
		[return: MarshalAsAttribute(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(1)] 
		Window Add([In, MarshalAsAttribute(UnmanagedType.BStr)] string Name); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(3)] 
		void Remove([In, MarshalAsAttribute(UnmanagedType.Struct)] object Index); 

		[return: MarshalAsAttribute(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4)] 
		new IEnumerator GetEnumerator(); 

		/// <summary>
		/// The arrangement style is an espWindowArrangement value passed as its integer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(6)] 
		void Arrange([In] espWindowArrangement ArrangeStyle); 

	}
}
