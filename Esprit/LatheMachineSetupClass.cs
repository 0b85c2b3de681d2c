/*
 * Declares the creatable COM coclass for a lathe machine setup, which implements its setup
 * interfaces and an event interface. Save and Open pass a file name as a BSTR. The read-only
 * properties expose stock diameters, stock length, stock type and spindles from the COM object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Esprit{
	/// <summary>
	/// ClassInterfaceType.None means no class interface is generated, so members are reached through the
	/// implemented interfaces; events come from _IMachineSetupEvents.
	/// </summary>
	[ComSourceInterfaces("Esprit._IMachineSetupEvents\0\0"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("C3A1153F-E31E-4aca-A2EF-CCF594919B82")]
	[ComImport] 
	public class LatheMachineSetupClass : ILatheMachineSetup, LatheMachineSetup, _IMachineSetupEvents_Event
	{

		/// <summary>
		/// Save and Open are sent to the COM object under DispIds 211 and 212.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(211)] 
		public virtual extern void Save([In, MarshalAsAttribute(UnmanagedType.BStr)] string FileName); 

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(212)] 
		public virtual extern void Open([In, MarshalAsAttribute(UnmanagedType.BStr)] string FileName); 

	

		/// <summary>
		/// Each of these properties is read-only and extern, so its value always comes from the COM
		/// object.
		/// </summary>
		public virtual extern double OutsideDiameter { get; }
		public virtual extern double InsideDiameter { get; }
		public virtual extern EspritConstants.espLatheStockType StockType { get; }
		public virtual extern double PartStockLength { get; }
		public virtual extern double BarDiameter { get; }
		public virtual extern Spindles Spindles { get; }
	}
}
