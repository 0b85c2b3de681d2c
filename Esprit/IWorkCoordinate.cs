/*
 * Declares a COM interop interface for a work coordinate. It extends IGraphicObject with element
 * access, activation, saving and a work-plane property exposed as explicit get_ and set_ methods.
 * Each member is an external call sent by DispId.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using EspritGeometryBase;

namespace Esprit{
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("83D594E5-4DC1-4e82-8B9E-4395D8D69CA5")]
	public interface IWorkCoordinate : IGraphicObject {

		/// <summary>
		/// The array is marshaled as a C-style pointer to doubles with a fixed count of 15.
		/// GetElement fills it as output, and SetElement reads it as input.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)] 
		[DispId(1610743820)] 
		void GetElement([Out, MarshalAsAttribute(UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)] 
		[DispId(1610743821)] 
		void SetElement([In, MarshalAsAttribute(UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(25)] 
		void FireProgrammableEvent(); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(113)] 
		void Activate(); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(115)] 
		void Save([In, MarshalAsAttribute(UnmanagedType.BStr)] string File); 

		/// <summary>
		/// SpecialName and the shared DispId 116 make this get_ and set_ pair act as one property.
		/// The setter takes the ESPPLANE struct by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(116)] 
		ESPPLANE get_WorkPlane(); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(116)] 
		void set_WorkPlane([In] ref ESPPLANE pVal); 

	}
}
