/*
 * Declares a COM interface for a graphic element whose raw data moves as a fixed block of 15
 * doubles, through paired hidden get and set calls.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using EspritGraphicsIO;

namespace Esprit{
	[ComImport, Guid("E7BE0C21-A487-41a4-9A86-4D363098B346"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface IUnknownElement : IGraphicObject {

		/// <summary>
		/// The caller allocates Ele with 15 elements; the callee fills them, and the marshaler
		/// copies them back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)] 
		[DispId(1610743820)] 
		void GetElement([Out, MarshalAsAttribute(UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele); 

		/// <summary>
		/// Takes the same 15-value layout that GetElement fills, so a read, edit and write round
		/// trip keeps each value in its position.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)] 
		[DispId(1610743821)] 
		void SetElement([In, MarshalAsAttribute(UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele); 

		/// <summary>
		/// Declared in vtable order after the element accessors, so it must stay last.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(25)] 
		void FireProgrammableEvent(); 

	}
}
