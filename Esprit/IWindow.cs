/*
 * Declares a COM interop interface for a graphics window: fitting, refreshing, zooming, panning,
 * rotating and choosing a view, plus per-mask view flags and a begin/end dynamics pair. Every
 * member is an external call sent by DispId to the COM object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using EspritConstants;

namespace Esprit{
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("5EA6E570-9CA8-4FA9-8ABE-EE03CBF6F1D8")]
	public interface IWindow {

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(10)] 
		void Fit(); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(11)] 
		void Refresh(); 

		/// <summary>
		/// The scale is passed as a double. The center is optional and travels as a VARIANT, so a
		/// caller may leave it out.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(12)] 
		void Zoom([In, MarshalAsAttribute(UnmanagedType.R8)] double Scale, [In, MarshalAsAttribute(UnmanagedType.Struct), Optional] object center); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(13)] 
		void ZoomOut(); 

		/// <summary>
		/// Pan and ZoomArea each take two COM Point interface pointers, which are passed to the COM
		/// method in the declared order.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(14)] 
		void Pan([In, MarshalAsAttribute(UnmanagedType.Interface)] Point position1, [In, MarshalAsAttribute(UnmanagedType.Interface)] Point position2); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(15)] 
		void ZoomArea([In, MarshalAsAttribute(UnmanagedType.Interface)] Point corner1, [In, MarshalAsAttribute(UnmanagedType.Interface)] Point corner2); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(16)] 
		void Rotate([In, MarshalAsAttribute(UnmanagedType.R8)] double Angle1, [In, MarshalAsAttribute(UnmanagedType.R8)] double Angle2, [In, MarshalAsAttribute(UnmanagedType.R8)] double Angle3); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(17)] 
		void SetView([In] espView View); 

		/// <summary>
		/// FHidden hides SetActiveView from type browsers, but it stays callable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(20)] 
		[TypeLibFunc(TypeLibFuncFlags.FHidden)] 
		void SetActiveView(); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(23)] 
		void AttachSimulationView([In, MarshalAsAttribute(UnmanagedType.IDispatch)] object SimuView); 

		/// <summary>
		/// GetMask and SetMask read and write one flag for each espViewMaskType value, and the enum
		/// is passed as its integer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(25)] 
		bool GetMask([In] espViewMaskType ViewMask); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(26)] 
		void SetMask([In] espViewMaskType ViewMask, [In] bool newVal); 

		/// <summary>
		/// BeginDynamics and EndDynamics take no arguments, so any state between the two calls
		/// lives in the COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(29)] 
		void BeginDynamics(); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(30)] 
		void EndDynamics(); 

	}
}
