/*
 * Declares .NET views of COM dual interfaces that let managed code read and replace strategy
 * arrays on toolpath technology objects. The arrays are approach strategies and rapid-link
 * strategies, plus feed links on most of the interfaces. None of these interfaces has a managed
 * implementation: the runtime forwards each call to the COM object the caller holds, matched by
 * the interface GUID. Each property appears as a get_/set_ method pair that shares one DispId, so
 * a late-bound caller sees one property while an early-bound caller goes through vtable slots in
 * declaration order. A getter and setter are separate calls, and nothing here caches or checks the
 * array between them.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EspritTechnology
{
	/// <summary>
	/// The GUID must equal the interface ID the COM object answers to, or casting the object to
	/// this interface throws InvalidCastException. The flags mark the interface as dual, closed to
	/// runtime additions, and callable through IDispatch.
	/// </summary>
	[ComImport]
	[Guid("0B30BAE9-98B2-49B6-AECB-B29471500AFF")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface ITechLatheMill5xSurfaceSwarf
	{
		/// <summary>
		/// InternalCall plus ComImport means the runtime, not managed code, supplies the body. The
		/// returned SAFEARRAY arrives as System.Array, so callers must check element type and
		/// bounds themselves.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		Array get_ApproachStrategies();
		/// <summary>
		/// With [In] on a ref parameter, the array is marshaled toward the COM side only, and
		/// changes the callee makes to it are not copied back. Same DispId as the getter because
		/// the two form one property.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		void set_ApproachStrategies([In] ref Array pVal);
		/// <summary>
		/// DispId 8 is the rapid-link property on this interface only; DispIds are scoped per
		/// interface, as the other declarations below show.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		void set_RapidLinksStrategies([In] ref Array pVal);
		/// <summary>
		/// Feed links use DispId 48 here. The gap after 8 does not matter to dispatch, which looks
		/// members up by number, not by position.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(48)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(48)]
		void set_FeedLinks([In] ref Array pVal);
	}

	/// <summary>
	/// Same three properties as the interface above but with DispIds 13, 14 and 15. A late-bound
	/// caller must use the numbers of the interface it actually holds, not reuse another's.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[Guid("B7858DE3-BA36-40D5-8B92-37FDA3EB3ACE")]
	public interface ITechLatheMill5xSwarf
	{
		/// <summary>
		/// Declaration order fixes the vtable slot each early-bound call uses, so reordering or
		/// inserting members here would send calls to the wrong slot.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(13)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(13)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		void set_RapidLinksStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		void set_FeedLinks([In] ref Array pVal);
	}

	/// <summary>
	/// Here the rapid-link pair comes first and approach strategies last. The order must stay as
	/// declared, because vtable slots follow it, not the order used by other interfaces.
	/// </summary>
	[Guid("9CE1F42E-7557-49A2-A2A6-59473ABA9FB7")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface ITechLatheMill5xTrochoidalChannelRoughing
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(32)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(32)]
		void set_RapidLinksStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(34)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(34)]
		void set_FeedLinks([In] ref Array pVal);
		/// <summary>
		/// DispId 37 for approach strategies; property numbers are not kept in step across these
		/// interfaces.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(37)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(37)]
		void set_ApproachStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Approach and feed links take adjacent DispIds 20 and 21, while rapid links sit at 59.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[Guid("E36BC9C4-3AA7-440C-BDD3-A96D86AF1EF4")]
	public interface ITechLatheMold3dContour
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(20)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(20)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(21)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(21)]
		void set_FeedLinks([In] ref Array pVal);
		/// <summary>
		/// Rapid-link setter and getter share DispId 59 and occupy the last two vtable slots of
		/// this interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(59)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(59)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Same layout as the interface above, with DispIds 13, 14 and 58.
	/// </summary>
	[Guid("82CCC678-B821-4F15-85F6-6A5363FE7D8F")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface ITechLatheMoldBetweenCurves
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(13)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(13)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		void set_FeedLinks([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(58)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(58)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Exposes only approach and rapid-link strategies, so there is no feed-link pair to call on an
	/// object held through this interface.
	/// </summary>
	[Guid("60CA8CFD-B95E-42CB-A548-96DEDE4F2C0E")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface ITechLatheMoldConcentricFinishing
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(26)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(26)]
		void set_ApproachStrategies([In] ref Array pVal);
		/// <summary>
		/// DispId 65 here; the slot order is approach getter, approach setter, rapid getter, rapid
		/// setter.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Two properties only, at DispIds 28 and 68; any added member must go after these four methods
	/// to keep their slots.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[Guid("A2F6011C-5B1B-4F45-A883-E0B12B870692")]
	[ComImport]
	public interface ITechLatheMoldCornerRemachining
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(28)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(28)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(68)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(68)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Approach and rapid-link pairs only, at DispIds 14 and 53.
	/// </summary>
	[Guid("615CDE7B-6048-47A8-A378-D24EE0E92461")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface ITechLatheMoldFloorFinishing
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(53)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(53)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// All three properties, with approach and feed links adjacent at 29 and 30 and rapid links at
	/// 70.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[Guid("A4179D37-65DA-43EE-A60E-58A090F45717")]
	public interface ITechLatheMoldParallelPlanes
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(29)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(29)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(30)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(30)]
		void set_FeedLinks([In] ref Array pVal);
		/// <summary>
		/// The final pair sits last in the vtable, after the approach and feed-link pairs.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(70)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(70)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Approach and rapid-link pairs only; DispId 13 matches approach strategies on two other
	/// interfaces, but each belongs to its own interface.
	/// </summary>
	[ComImport]
	[Guid("FAAE2264-920D-493C-8512-54CE42E9AFFC")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface ITechLatheMoldPencilTracing
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(13)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(13)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(51)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(51)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Three properties at DispIds 22, 23 and 62, in approach, feed, rapid order.
	/// </summary>
	[ComImport]
	[Guid("A55F4C1B-A1FA-455F-81B9-31872755D47C")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface ITechLatheMoldRadial
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(22)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(22)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(23)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(23)]
		void set_FeedLinks([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(62)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(62)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Same three-property layout, at DispIds 19, 20 and 63.
	/// </summary>
	[Guid("C826CAB3-CABB-48F5-BACF-50E7DF37E5C6")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface ITechLatheMoldRoughing
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(19)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(19)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(20)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(20)]
		void set_FeedLinks([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(63)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(63)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Two properties only, approach at 21 and rapid links at 60; no feed-link member is declared.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[Guid("20514F77-7234-4768-8789-0ADD2BA2DE2F")]
	public interface ITechLatheMoldSpiral
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(21)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(21)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(60)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(60)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Three properties at 16, 17 and 64, declared in approach, feed, rapid order.
	/// </summary>
	[Guid("810C35D2-3B72-40F6-B645-EC9E4D72E31A")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface ITechLatheMoldZLevel
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(17)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(17)]
		void set_FeedLinks([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(64)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(64)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Three properties at DispIds 32, 35 and 38; the numbers are not contiguous, which dispatch
	/// does not need.
	/// </summary>
	[Guid("F9EC9992-CC2E-4092-9A30-3BE6D6253CCB")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface ITechMill5xBlade
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(32)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(32)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(35)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(35)]
		void set_FeedLinks([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(38)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(38)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}

	/// <summary>
	/// Approach strategies at DispId 5, feed links at 16 and rapid links at 38. DispId 38 also
	/// names rapid links on the interface above, but on a different interface.
	/// </summary>
	[Guid("6B0DA8E3-2DEA-4961-8496-4CB1EC37F217")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface ITechMill5xComposite
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		Array get_ApproachStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		void set_ApproachStrategies([In] ref Array pVal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		Array get_FeedLinks();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		void set_FeedLinks([In] ref Array pVal);
		/// <summary>
		/// Rapid-link getter and setter close the vtable of the last interface in this namespace.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(38)]
		Array get_RapidLinksStrategies();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(38)]
		void set_RapidLinksStrategies([In] ref Array pVal);
	}
}
