/*
 * Declares a COM interop interface that stores and queries a cached set of one point and three
 * vectors for a visual attribute. SetCacheUVW hands in the four values, and HasCachedUVW reads
 * them back through out parameters while returning a boolean.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using EspritGeometryBase;

namespace Esprit{
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("CCB3C0DB-BDCB-440a-B335-836EF98AFF95")]
	public interface IVisualAttribute {

		/// <summary>
		/// TypeLibFunc FHidden marks this member hidden from browsers, yet it keeps its vtable slot and
		/// stays callable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)] 
		[DispId(1610743821)] 
		void SetCacheUVW([In, MarshalAsAttribute(UnmanagedType.Interface)] IComPoint Po, [In, MarshalAsAttribute(UnmanagedType.Interface)] IComVector ComVectorU, [In, MarshalAsAttribute(UnmanagedType.Interface)] IComVector ComVectorV, [In, MarshalAsAttribute(UnmanagedType.Interface)] IComVector ComVectorW); 

		/// <summary>
		/// The boolean result comes back with four out parameters, each marshaled as a COM
		/// interface pointer, in the same order as the four inputs of SetCacheUVW.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)] 
		[DispId(1610743822)] 
		bool HasCachedUVW([Out, MarshalAsAttribute(UnmanagedType.Interface)] out IComPoint Po, [Out, MarshalAsAttribute(UnmanagedType.Interface)] out IComVector ComVectorU, [Out, MarshalAsAttribute(UnmanagedType.Interface)] out IComVector ComVectorV, [Out, MarshalAsAttribute(UnmanagedType.Interface)] out IComVector ComVectorW); 

	}
}
