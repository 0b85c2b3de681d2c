namespace Esprit
{
    /// <summary>
    /// COM class of a single feature chain. Its class id is not known here, so it is declared
    /// without one and is not imported; the library only compares types with it.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class FeatureChainClass : Esprit.IFeatureChain, Esprit.FeatureChain
    {
        public virtual extern void GetElement(double[] Ele);
        public virtual extern void SetElement(double[] Ele);
        public virtual extern void FireProgrammableEvent();

        public virtual extern void Add(IGraphicObject pIGraphicObject);
        public virtual extern int Count { get; }
        public virtual extern IGraphicObject this[int Index] { get; }
        public virtual extern void Reverse();
        public virtual extern void Split(Point SplitPoint);
        public virtual extern Plane Plane { get; set; }
        public virtual extern double Depth { get; set; }
        public virtual extern string Name { get; set; }
        public virtual extern EspritProperties.CustomProperties CustomProperties { get; }
        public virtual extern string Key { get; }
        public virtual extern string TypeName { get; }
        public virtual extern EspritConstants.espGraphicObjectType GraphicObjectType { get; }
        public virtual extern Document Document { get; }
        public virtual extern Layer Layer { get; set; }
        public virtual extern int Color { get; set; }
    }
}
