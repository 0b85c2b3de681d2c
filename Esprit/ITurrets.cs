using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace Esprit{
	/// <summary>
	/// The dual, dispatchable and nonextensible TypeLibType flags mean that calls go
	/// through the vtable in declared order; reordering members here would call the wrong COM
	/// method.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("91E140DE-00E2-469D-B294-D8795244878F")]
	public interface ITurrets : IEnumerable {

		[return: MarshalAsAttribute(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(1)] 
		Turret Add(); 

		/// <summary>
		/// Index is passed as a VARIANT, so the callee decides how to read it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(3)] 
		void Remove([In, MarshalAsAttribute(UnmanagedType.Struct)] object Index); 

		/// <summary>
		/// DispId -4 is the standard enumerator slot, and the custom marshaler wraps the returned
		/// IEnumVARIANT so foreach works on the collection.
		/// </summary>
		[return: MarshalAsAttribute(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4)] 
		new IEnumerator GetEnumerator(); 

	}
}
