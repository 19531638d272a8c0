namespace TVCLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The Guid must match the component's event interface.
    /// </summary>
    [Guid("DFEB0DA5-D648-11D4-9C5F-EA48B7E9393D")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface _DTvcEvents
    {
        
        /// <summary>
        /// Events are matched by this dispatch id, not the method name, so changing it stops
        /// delivery.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ServiceRequest();
    }
    
    /// <summary>
    /// Wrapper delegate for event _DTvcEvents::ServiceRequest
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTvcEvents_ServiceRequestEventHandler();

    /// <summary>
    /// The source interface as .NET events: adding a handler goes through the event provider,
    /// which advises the control's connection point.
    /// </summary>
    [ComEventInterface(typeof(_DTvcEvents), typeof(_DTvcEvents_EventProvider))]
    [ComVisible(false)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DTvcEvents_Event
    {
        event _DTvcEvents_ServiceRequestEventHandler ServiceRequest;
    }
}
