/*
 * Declares the creatable COM coclass for a layer collection, with adding by name, removal,
 * enumeration and a read-only Document property. No class interface is generated, so calls go
 * through ILayers, Layers or IEnumerable.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace Esprit{
	[TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("2A621102-A428-4c7b-B806-A5DFB7B2088B"), ClassInterface(ClassInterfaceType.None)]
	[ComImport] 
	public class LayersClass : ILayers, Layers, IEnumerable
	{

		[return: MarshalAsAttribute(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(1)] 
		public virtual extern Layer Add([In, MarshalAsAttribute(UnmanagedType.BStr)] string Name); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(3)] 
		public virtual extern void Remove([In, MarshalAsAttribute(UnmanagedType.Struct)] object Index); 

		/// <summary>
		/// A custom marshaler wraps the COM enumerator as an IEnumerator, which is what lets
		/// foreach iterate the layers.
		/// </summary>
		[return: MarshalAsAttribute(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4)] 
		public virtual extern IEnumerator GetEnumerator(); 


		public virtual extern Document Document { get; }
	}
}
