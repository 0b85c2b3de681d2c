/*
 * Declares COM interop interfaces that let managed code read and replace array-valued settings
 * (approach strategies, rapid links, feed links) on objects from a COM type library. Each
 * interface is a ComImport dual interface with its own Guid. A library object becomes usable
 * through one of them only when the runtime's cast to that interface succeeds. Each get_/set_ pair
 * is the read and write side of one property and shares one DispId. The interfaces share member
 * names but no base interface, so callers must pick the one the object actually supports. Values
 * cross the boundary as managed System.Array instances, which COM interop marshals as SAFEARRAYs
 * by default.
 */
namespace EspritTechnology
{
    /// <summary>
    /// The Guid must match the interface identifier in the type library, because the runtime uses
    /// it for QueryInterface. Changing it makes every cast from a library object to this interface
    /// fail. Its TypeLibType flags are Dispatchable, Dual and NonExtensible. The members must
    /// therefore keep the library's vtable order, since calls go through vtable slots in the order
    /// they are declared here.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("2765580B-F04C-4E9E-A928-A8260980FDD5")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMold3dContour
    {
        /// <summary>
        /// SpecialName and the get_ prefix mark this as a property accessor, yet C# sees an
        /// ordinary method, so callers write get_ApproachStrategies() rather than a property
        /// access. InternalCall means there is no managed body and the call goes straight to the
        /// COM object. The element type of the returned array is not fixed by this signature, so
        /// callers have to cast or inspect it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(20)]
        System.Array get_ApproachStrategies();
        /// <summary>
        /// Write side of the same property, under the same DispId 20 as the getter. Because the
        /// parameter is ref, the caller must pass an assignable variable, for example Array a =
        /// x.get_ApproachStrategies(); x.set_ApproachStrategies(ref a); passing a method result
        /// directly does not compile. [In] limits marshaling to the caller-to-callee direction, so
        /// the callee's changes are not copied back into the caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(20)]
        void set_ApproachStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        /// <summary>
        /// Late-bound callers must use DispId 21 for FeedLinks on this interface. The same property
        /// name has other numbers on the sibling interfaces below: 14, 34, 48, 15, 16 and 56.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(21)]
        System.Array get_FeedLinks();
        /// <summary>
        /// Setter for FeedLinks. Moving it, or any member, to another position shifts which vtable
        /// slot early-bound calls reach.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(21)]
        void set_FeedLinks([System.Runtime.InteropServices.In] ref System.Array pVal);
        /// <summary>
        /// DispId 59 follows 20 and 21 here. Dispatch identifiers need not be contiguous, while the
        /// vtable slot depends only on declaration position.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(59)]
        System.Array get_RapidLinksStrategies();
        /// <summary>
        /// Setter under DispId 59. The same ref and [In] rules as the other setters apply.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(59)]
        void set_RapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
    
    /// <summary>
    /// Declares the same three properties as ITechMold3dContour, in the same order, but under a
    /// different Guid and DispIds 13, 14 and 58. An object obtained through one of these interfaces
    /// therefore cannot be driven late-bound with the other's dispatch numbers, and the ordering
    /// constraint on ITechMold3dContour applies here as well.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("2FE20076-A501-44BA-AC73-FD121D17B115")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMoldBetweenCurves
    {
        /// <summary>
        /// DispId 13 identifies ApproachStrategies only within this interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(13)]
        System.Array get_ApproachStrategies();
        /// <summary>
        /// Takes the array by reference, so it needs a variable rather than a temporary value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(13)]
        void set_ApproachStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        /// <summary>
        /// FeedLinks uses DispId 14, one above ApproachStrategies.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(14)]
        System.Array get_FeedLinks();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(14)]
        void set_FeedLinks([System.Runtime.InteropServices.In] ref System.Array pVal);
        /// <summary>
        /// DispId 58 is one below the 59 that ITechMold3dContour uses for the same property. When a
        /// member is copied between these interfaces, its DispId has to be changed to the target
        /// interface's number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(58)]
        System.Array get_RapidLinksStrategies();
        /// <summary>
        /// Setter paired with the getter above under DispId 58.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(58)]
        void set_RapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
    
    /// <summary>
    /// Declares RapidLinksStrategies first, then FeedLinks, then ApproachStrategies, which differs
    /// from the two mold interfaces. Since slots follow declaration position, this order cannot be
    /// aligned with theirs without changing which COM method each call reaches. The DispIds are 32,
    /// 34 and 37.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("8995C962-7979-447D-828A-512C9AC35BB5")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMill5xTrochoidalChannelRoughing
    {
        /// <summary>
        /// Declared first, so with the default dual interface type it takes the first slot after
        /// the seven inherited from IUnknown and IDispatch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(32)]
        System.Array get_RapidLinksStrategies();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(32)]
        void set_RapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        /// <summary>
        /// DispId 34 is the dispatch number for FeedLinks on this interface only.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(34)]
        System.Array get_FeedLinks();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(34)]
        void set_FeedLinks([System.Runtime.InteropServices.In] ref System.Array pVal);
        /// <summary>
        /// ApproachStrategies comes last in this interface, at DispId 37.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(37)]
        System.Array get_ApproachStrategies();
        /// <summary>
        /// Setter for ApproachStrategies. It needs an assignable Array variable because of the ref
        /// parameter.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(37)]
        void set_ApproachStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
    
    /// <summary>
    /// Uses a third ordering (ApproachStrategies, RapidLinksStrategies, FeedLinks) with DispIds 7,
    /// 8 and 48. The FNonExtensible flag means late-bound callers can reach only members the
    /// library describes for this interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("0F8E66FF-DDF4-402C-9E8A-2E32A195A21C")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMill5xSurfaceSwarf
    {
        /// <summary>
        /// Returns whatever array the object currently holds for this property. It may be a
        /// different element layout than a sibling interface returns for the same name.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(7)]
        System.Array get_ApproachStrategies();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(7)]
        void set_ApproachStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(8)]
        System.Array get_RapidLinksStrategies();
        /// <summary>
        /// Setter at DispId 8. The [In] direction applies here just as on the other setters.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(8)]
        void set_RapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(48)]
        System.Array get_FeedLinks();
        /// <summary>
        /// FeedLinks setter at DispId 48, far from the 7 and 8 used by the other two properties.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(48)]
        void set_FeedLinks([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
    
    /// <summary>
    /// Has the same member order as ITechMill5xSurfaceSwarf but uses consecutive DispIds 13, 14 and
    /// 15 and a different Guid. The two are distinct COM types, so a successful cast to one does
    /// not mean the object supports the other.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("9FDC5C3F-9E5A-42AF-9B28-4770970F980E")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMill5xSwarf
    {
        /// <summary>
        /// ApproachStrategies getter at DispId 13.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(13)]
        System.Array get_ApproachStrategies();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(13)]
        void set_ApproachStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(14)]
        System.Array get_RapidLinksStrategies();
        /// <summary>
        /// Setter at DispId 14. It takes the array by ref and marshals it inward only.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(14)]
        void set_RapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(15)]
        System.Array get_FeedLinks();
        /// <summary>
        /// FeedLinks setter at DispId 15, the last slot this interface declares.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(15)]
        void set_FeedLinks([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
    
    /// <summary>
    /// Member order matches ITechMill5xSwarf, with DispIds shifted up by one to 14, 15 and 16.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("C3FEADE0-C20B-4539-80A9-F81E068DA06B")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMill5xImpeller
    {
        /// <summary>
        /// Getter at DispId 14. The same number belongs to RapidLinksStrategies on
        /// ITechMill5xSwarf, so dispatch numbers must be looked up per interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(14)]
        System.Array get_ApproachStrategies();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(14)]
        void set_ApproachStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(15)]
        System.Array get_RapidLinksStrategies();
        /// <summary>
        /// Setter at DispId 15, paired with the getter above it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(15)]
        void set_RapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(16)]
        System.Array get_FeedLinks();
        /// <summary>
        /// FeedLinks setter at DispId 16.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(16)]
        void set_FeedLinks([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
    
    /// <summary>
    /// Declares only ApproachStrategies and RapidLinksStrategies, at DispIds 26 and 65. Code that
    /// treats these interfaces alike has no FeedLinks accessor to call through this one.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("D6D6691A-2CE4-4016-9F1C-C4D9C6A71BB9")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMoldConcentricFinishing
    {
        /// <summary>
        /// ApproachStrategies getter at DispId 26.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(26)]
        System.Array get_ApproachStrategies();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(26)]
        void set_ApproachStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(65)]
        System.Array get_RapidLinksStrategies();
        /// <summary>
        /// Setter at DispId 65, the highest dispatch number in this file.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(65)]
        void set_RapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
    
    /// <summary>
    /// Holds a single array property, ExternalRapidLinksStrategies, which is a separate member from
    /// the RapidLinksStrategies declared on the other interfaces.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("52905EFB-429E-4C9B-A3BA-D1C096F5A08B")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMill5xExternalRapidLink
    {
        /// <summary>
        /// DispId 1, and the first slot after the inherited IDispatch members, since it is the only
        /// property here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(1)]
        System.Array get_ExternalRapidLinksStrategies();
        /// <summary>
        /// Setter for the single property. Like the others, it takes the array by ref with
        /// inward-only marshaling.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(1)]
        void set_ExternalRapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
    
    /// <summary>
    /// Same order as the swarf interfaces, with DispIds 8, 9 and 56.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("F9C18976-978D-4466-A7EF-5AF4EC4F2566")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITechMill5xContourMilling
    {
        /// <summary>
        /// ApproachStrategies getter at DispId 8.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(8)]
        System.Array get_ApproachStrategies();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(8)]
        void set_ApproachStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(9)]
        System.Array get_RapidLinksStrategies();
        /// <summary>
        /// RapidLinksStrategies setter at DispId 9.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(9)]
        void set_RapidLinksStrategies([System.Runtime.InteropServices.In] ref System.Array pVal);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(56)]
        System.Array get_FeedLinks();
        /// <summary>
        /// FeedLinks setter at DispId 56. It closes the last interface, so any member added to this
        /// interface after it takes the next vtable slot.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(56)]
        void set_FeedLinks([System.Runtime.InteropServices.In] ref System.Array pVal);
    }
}
