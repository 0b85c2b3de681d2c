/*
 * Declares a COM interop interface for a vector display attribute with three read-write
 * properties: a color, an enabled flag and a reversed flag. Each getter and setter is an external
 * runtime call sent to the COM object under the property's DispId, so the interface holds no
 * managed state.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Esprit{
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("DCB37051-DA40-45D8-B8D4-2F06C55668CA")]
	public interface IVectorVisualAttribute {

		/// <summary>
		/// The color crosses COM as an OLE_COLOR, carried here as an unsigned 32-bit value.
		/// </summary>
		[DispId(1)] 
		[ComAliasName("stdole.OLE_COLOR")]
		uint Color
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)] 
			[return: ComAliasName("stdole.OLE_COLOR")]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
			[param: In, ComAliasName("stdole.OLE_COLOR")]
			set;
		}

		[DispId(2)] 
		bool Enabled
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)] 
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
			[param: In]
			set;
		}

		[DispId(3)] 
		bool Reversed
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)] 
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
			[param: In]
			set;
		}

	}
}
