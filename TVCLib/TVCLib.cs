/*
 * Managed bindings for a COM instrument control: a dispatch interface and a creatable class whose
 * members reach the control by DispId, event plumbing for its ServiceRequest notification, and the
 * enums its members take. Managed calls travel through _DTvc or TvcClass into the control.
 * Notifications come back through a connection point, where _DTvcEvents_EventProvider advises one
 * _DTvcEvents_SinkHelper per handler and each helper invokes its own handler. The provider's
 * connection point, sink list and cookies are shared state guarded by one lock; they are created
 * on the first add and dropped on the last remove or at cleanup. Enum values cross to the control
 * as plain integers.
 */
namespace TVCLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;

    /// <summary>
    /// Dispatch-only interface: calls go through IDispatch by DispId, so each DispId must match the
    /// control's own and the member order here does not matter. The class below lists the same
    /// members in another order.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("DFEB0DA4-D648-11D4-9C5F-EA48B7E9393D"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
    public interface _DTvc
    {
        /// <summary>
        /// Dispatched as DispId 53. Calls use the DispId directly, so renaming a C# member here is
        /// harmless, but changing a DispId sends the call to a different member of the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(53)]
        void Lock();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(54)]
        void Unlock();
        /// <summary>
        /// DeviceClear takes no arguments and returns nothing, so everything it does happens inside
        /// the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(55)]
        void DeviceClear();
        /// <summary>
        /// The command is passed as a BSTR; a null cmd is sent across as a null BSTR rather than
        /// being rejected in managed code.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(56)]
        void WriteString([MarshalAs(UnmanagedType.BStr)] string cmd);
        /// <summary>
        /// The BSTR the control returns is converted to a new managed string, so the caller holds a
        /// plain string and frees nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(57)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReadString();
        /// <summary>
        /// Takes a command string and hands back a string in one dispatch call, where WriteString
        /// and ReadString take two calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(58)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Query([MarshalAs(UnmanagedType.BStr)] string cmd);
        /// <summary>
        /// wfm is a VARIANT passed by reference, so the control can replace the caller's object,
        /// for example with an array. Like the four other ref arguments, it must be initialised
        /// before the call, as C# requires for ref, and it holds the control's value afterwards.
        /// chan crosses as its int value, so CH1 is sent as 1.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(59)]
        void GetWaveform(CHANNEL chan, [MarshalAs(UnmanagedType.Struct)] ref object wfm, ref double xincr, ref int trigPos, [MarshalAs(UnmanagedType.BStr)] ref string vUnits, [MarshalAs(UnmanagedType.BStr)] ref string hUnits);
        /// <summary>
        /// The VARIANT result becomes an object whose runtime type depends on what the control put
        /// in it, so callers must check or cast it. DataType and ByteOrder cross as their int
        /// values, so BinaryType_R8 is sent as 5 and ByteOrderingType_Reversed as 1.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(60)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ReadIEEEBlock(IEEEBinaryType DataType, ByteOrderingType ByteOrder, int maxElements);
        /// <summary>
        /// ListSeperator is taken as a BSTR, so a separator of more than one character can be
        /// passed. The result is a VARIANT-backed object, as with ReadIEEEBlock. IEEEASCIIType,
        /// unlike IEEEBinaryType, also has a BSTR member at 8.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(61)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ReadList(IEEEASCIIType DataType, [MarshalAs(UnmanagedType.BStr)] string ListSeperator);
        /// <summary>
        /// length is an int passed by value, so zero or negative values reach the control
        /// unchecked.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(62)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReadPartialString(int length);
        /// <summary>
        /// Buffer is wrapped in a VARIANT, so a managed byte[] travels inside it as a SAFEARRAY of
        /// bytes.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(63)]
        void WriteByteArray([MarshalAs(UnmanagedType.Struct)] object Buffer);
        /// <summary>
        /// maxElements is sent as given. The returned object is whatever array or value the control
        /// placed in the VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(64)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ReadByteArray(int maxElements);
        /// <summary>
        /// Takes an int and returns a BSTR-backed string. The int has the same type as the Status
        /// property (DispId 51), so that property's value can be passed straight in.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(65)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string StatusDescriptor(int Status);
        /// <summary>
        /// Differs from GetWaveform in three ways: it takes a CHANNEL_8K and a TIMEBASE_8K, and it
        /// returns xoffset as a double where GetWaveform returns trigPos as an int. The wfm VARIANT
        /// and the unit strings work the same way in both.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(66)]
        void GetWaveform8K(CHANNEL_8K chan, TIMEBASE_8K timebase, [MarshalAs(UnmanagedType.Struct)] ref object wfm, ref double xincr, ref double xoffset, [MarshalAs(UnmanagedType.BStr)] ref string vUnits, [MarshalAs(UnmanagedType.BStr)] ref string hUnits);
        /// <summary>
        /// retCnt is ref, so the caller passes a variable and reads the control's count back from
        /// it. filename and count go by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(67)]
        void ReadToFile([MarshalAs(UnmanagedType.BStr)] string filename, int count, ref int retCnt);
        /// <summary>
        /// Mirrors ReadToFile with the same three parameters and the same ref retCnt, at the next
        /// DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(68)]
        void WriteFromFile([MarshalAs(UnmanagedType.BStr)] string filename, int count, ref int retCnt);
        /// <summary>
        /// DispId 70 follows 68 because 69 belongs to the Attribute accessors declared further
        /// down.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(70)]
        void HardcopyToClipboard();
        /// <summary>
        /// -552 is the stock dispatch id for AboutBox rather than one of this control's own ids
        /// from 53 upward.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();

        /// <summary>
        /// An object property crosses as a VARIANT, so FindList may hold any COM value, including
        /// an array; the caller must check its runtime type.
        /// </summary>
        [DispId(7)]
        object FindList { get; set; }
        [DispId(1)]
        int SearchCriterion { get; set; }
        [DispId(8)]
        string Descriptor { get; set; }
        [DispId(9)]
        int ComponentVersion { get; set; }
        [DispId(10)]
        int SpecVersion { get; set; }
        [DispId(11)]
        int LockState { get; set; }
        [DispId(12)]
        short SoftwareManufacturerID { get; set; }
        /// <summary>
        /// Timeout is a plain int. Any unit or range is decided by the control, not checked here.
        /// </summary>
        [DispId(14)]
        int Timeout { get; set; }
        [DispId(15)]
        short HardwareInterfaceNumber { get; set; }
        [DispId(16)]
        string HardwareInterfaceName { get; set; }
        [DispId(17)]
        short HardwareInterfaceType { get; set; }
        [DispId(18)]
        string ResourceName { get; set; }
        [DispId(19)]
        string SessionType { get; set; }
        [DispId(20)]
        int MaximumQueueLength { get; set; }
        [DispId(21)]
        int BytesAvailable { get; set; }
        /// <summary>
        /// BaudRate is an int sent unchanged, so values the port cannot use are not rejected in
        /// managed code.
        /// </summary>
        [DispId(22)]
        int BaudRate { get; set; }
        /// <summary>
        /// DataBits is a short, so the type itself limits it to at most 32767.
        /// </summary>
        [DispId(23)]
        short DataBits { get; set; }
        /// <summary>
        /// VI_STATE crosses as its int value. A read of -1 maps to VI_STATE_UNKNOWN, and a value
        /// outside -1, 0 and 1 still converts to VI_STATE but names no member.
        /// </summary>
        [DispId(24)]
        VI_STATE ClearToSendState { get; set; }
        [DispId(25)]
        VI_STATE DataCarrierDetectState { get; set; }
        [DispId(26)]
        VI_STATE DataSetReadyState { get; set; }
        [DispId(27)]
        VI_STATE DataTerminalReadyState { get; set; }
        /// <summary>
        /// EndIn and EndOut share the ASRL_END type, so VI_ASRL_END_TERMCHAR is 2 and
        /// VI_ASRL_END_BREAK is 3 on either one.
        /// </summary>
        [DispId(28)]
        ASRL_END EndIn { get; set; }
        [DispId(29)]
        ASRL_END EndOut { get; set; }
        /// <summary>
        /// ASRL_FLOW has no Flags attribute. A combined value such as XON_XOFF | RTS_CTS (1 | 2 =
        /// 3) is still sent as 3, but ToString prints it as the number 3 rather than as member
        /// names.
        /// </summary>
        [DispId(30)]
        ASRL_FLOW FlowControl { get; set; }
        [DispId(31)]
        ASRL_PARITY Parity { get; set; }
        [DispId(32)]
        VI_STATE RingIndicatorState { get; set; }
        [DispId(33)]
        VI_STATE RequestToSendState { get; set; }
        /// <summary>
        /// Set this with an ASRL_STOP_BIT member. A cast such as (ASRL_STOP_BIT)2 sends 2, which
        /// names no member; it does not mean two stop bits, which is 20.
        /// </summary>
        [DispId(34)]
        ASRL_STOP_BIT StopBits { get; set; }
        /// <summary>
        /// PrimaryAddress and SecondaryAddress (DispId 38) are shorts sent unchanged, with no range
        /// check in managed code.
        /// </summary>
        [DispId(35)]
        short PrimaryAddress { get; set; }
        [DispId(36)]
        VI_STATE RENState { get; set; }
        /// <summary>
        /// bool properties travel through IDispatch as VARIANT_BOOL, where true is -1 and false is
        /// 0, and the runtime converts them back to bool.
        /// </summary>
        [DispId(37)]
        bool RepeatedAddressingEnabled { get; set; }
        [DispId(38)]
        short SecondaryAddress { get; set; }
        [DispId(39)]
        bool UnaddressingEnabled { get; set; }
        /// <summary>
        /// Address, Hostname and DeviceName are plain strings; no format is checked in managed
        /// code.
        /// </summary>
        [DispId(40)]
        string Address { get; set; }
        [DispId(41)]
        string Hostname { get; set; }
        [DispId(42)]
        string DeviceName { get; set; }
        /// <summary>
        /// ReplacementCharacter, XONCharacter, XOFFCharacter and TerminationCharacter are typed as
        /// strings, not char, so the type does not limit them to one character.
        /// </summary>
        [DispId(43)]
        string ReplacementCharacter { get; set; }
        [DispId(44)]
        string XONCharacter { get; set; }
        [DispId(45)]
        string XOFFCharacter { get; set; }
        [DispId(46)]
        bool SendEndEnabled { get; set; }
        [DispId(47)]
        string TerminationCharacter { get; set; }
        [DispId(48)]
        bool TerminationCharacterEnabled { get; set; }
        [DispId(49)]
        string InstrumentManufacturer { get; set; }
        [DispId(50)]
        string InstrumentModel { get; set; }
        /// <summary>
        /// Status is an int with both accessors, and its value has the type StatusDescriptor takes.
        /// </summary>
        [DispId(51)]
        int Status { get; set; }
        [DispId(2)]
        bool YModelEnabled { get; set; }
        [DispId(3)]
        double YOffset { get; set; }
        [DispId(4)]
        double YMult { get; set; }
        [DispId(5)]
        double YZero { get; set; }
        [DispId(6)]
        bool EnableExceptions { get; set; }
        [DispId(52)]
        bool FileAppendEnabled { get; set; }
        /// <summary>
        /// InstrumentSettings has DispId 71, the highest positive id in this interface.
        /// </summary>
        [DispId(71)]
        string InstrumentSettings { get; set; }
        /// <summary>
        /// The parameterized Attribute property, as its two accessors.
        /// </summary>
        [DispId(69)]
        object get_Attribute(ATTRIBUTE_TYPE type);
        /// <summary>
        /// param0 is the new value, sent as a VARIANT, so its type must match what the control
        /// expects for the chosen attribute. type crosses as its int value; for example,
        /// VI_ATTR_TMO_VALUE is sent as 0x3fff001a.
        /// </summary>
        [DispId(69)]
        void set_Attribute(ATTRIBUTE_TYPE type, object param0);
    }

    /// <summary>
    /// The control's class interface: `New Tvc` creates the class its CoClass names.
    /// </summary>
    [ComImport, Guid("DFEB0DA4-D648-11D4-9C5F-EA48B7E9393D"), CoClass(typeof(SimulatedTvc))]
    public interface Tvc : _DTvc, _DTvcEvents_Event
    {
    }

    /// <summary>
    /// Sink object handed to the connection point. The control calls ServiceRequest on it, and the
    /// call is forwarded to the one delegate this helper holds.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DTvcEvents_SinkHelper : _DTvcEvents
    {
        /// <summary>
        /// Public so the provider can set it after Advise. Each helper holds one delegate, though
        /// that delegate may itself combine several handlers.
        /// </summary>
        public _DTvcEvents_ServiceRequestEventHandler m_ServiceRequestDelegate;
        /// <summary>
        /// Holds the cookie from Advise. It is 0 until the provider stores the real value, which
        /// remove and Cleanup later pass to Unadvise.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Called by the control through the _DTvcEvents interface this class implements. An
        /// exception thrown by the handler is not caught here, so it leaves through the COM call
        /// and reaches the control as a failure result.
        /// </summary>
        public void ServiceRequest()
        {
            // The null check is needed because add_ServiceRequest calls Advise before it assigns
            // the delegate, so an event can arrive while the field is still null. In that case the
            // event is dropped.
            if (this.m_ServiceRequestDelegate != null)
            {
                // If the stored delegate combines several handlers, all of them run here in order,
                // and an exception from one stops the rest.
                this.m_ServiceRequestDelegate();
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly, such as the event provider, can create helpers.
        /// </summary>
        internal _DTvcEvents_SinkHelper()
        {
            // Both fields already start at these values. Here 0 and null mark a helper that is not
            // yet advised and has no handler.
            this.m_dwCookie = 0;
            this.m_ServiceRequestDelegate = null;
        }
    }

    /// <summary>
    /// Connects ServiceRequest handlers to the control's connection point. Each handler gets its
    /// own sink and its own Advise cookie. The connection point and the sink list exist only while
    /// at least one handler is registered.
    /// </summary>
    internal sealed class _DTvcEvents_EventProvider : _DTvcEvents_Event, IDisposable
    {
        /// <summary>
        /// Obtained by QueryInterface in the constructor and kept for the provider's whole life.
        /// Cleanup releases only the connection point, so a later add can look it up again from
        /// this container.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Gets one helper per successful add, in add order. It is created by Init and set to null
        /// on the last remove or in Cleanup.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Set by Init and released when the last handler is removed or in Cleanup. A null value
        /// makes the next add call Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// The cast is a QueryInterface on the control. It throws InvalidCastException if the
        /// object has no connection point container.
        /// </summary>
        public _DTvcEvents_EventProvider(object container)
        {
            // Only the container is stored here. No connection point is requested and no Advise
            // happens until the first handler is added.
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// These accessors keep no delegate field of their own. The handlers live in the sink
        /// helpers and are invoked by the control, not raised from managed code.
        /// </summary>
        public event _DTvcEvents_ServiceRequestEventHandler ServiceRequest
        {
            // Adding the same handler twice advises two sinks, so that handler runs twice per
            // notification.
            add
            {
                // Both add and remove lock on this object, so the connection point, the list and the
                // cookies change together.
                lock(this)
                {
                    // The connection point is looked up lazily on the first add. It is looked up again
                    // after the last handler has been removed.
                    if (this.m_ConnectionPoint == null)
                    {
                        // If FindConnectionPoint throws inside Init, the list stays as it was and
                        // the exception leaves add with nothing advised.
                        this.Init();
                    }
                    // A fresh helper per add keeps each handler's cookie separate, so one handler
                    // can be unadvised without touching the others.
                    _DTvcEvents_SinkHelper helper = new _DTvcEvents_SinkHelper();
                    int pdwCookie = 0;
                    // Advise reports failure by throwing. The new helper is then never listed, but
                    // on a first add the connection point and the empty list from Init stay in
                    // place.
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    // The cookie is the only handle Unadvise accepts, so it must be kept with the
                    // helper.
                    helper.m_dwCookie = pdwCookie;
                    helper.m_ServiceRequestDelegate = value;
                    // A helper is listed only after Advise has returned, so every helper in the
                    // list holds a cookie that Unadvise can use.
                    this.m_aEventSinkHelpers.Add(helper);
                }
            }
            // Removing a handler that was never added, or removing null, finds no match and
            // changes nothing.
            remove
            {
                lock(this)
                {
                    // The list is null before the first add and after the last remove, so removing
                    // then does nothing.
                    if(m_aEventSinkHelpers != null)
                    {
                        // The count is taken before the loop. This is safe because the loop breaks
                        // right after RemoveAt, so the stale count is never used to index the shorter
                        // list.
                        int count = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            // The list only ever receives _DTvcEvents_SinkHelper instances from
                            // add, so this cast does not fail.
                            _DTvcEvents_SinkHelper helper = (_DTvcEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            // Delegate equality compares target and method, so a new delegate built
                            // from the same method and target also matches.
                            if ((helper.m_ServiceRequestDelegate != null) && helper.m_ServiceRequestDelegate.Equals(value))
                            {
                                // For example, with three handlers, removing the second gives i =
                                // 1 and RemoveAt(1). count stays 3, so the connection point is
                                // kept for the other two handlers.
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                // Unadvise runs after RemoveAt. If it throws, the helper is already
                                // gone from the list but may still be advised.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A count of 1 before removal means the list is now empty. The
                                // connection point is released and both fields are cleared so the next
                                // add runs Init again.
                                if(count == 1)
                                {
                                    // ReleaseComObject drops the runtime wrapper's reference to
                                    // the connection point. The field is cleared right after, so
                                    // the released wrapper is not used again.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Only the first matching helper is removed. A handler added twice
                                // must be removed twice.
                                break;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Called only from add, under its lock, when m_ConnectionPoint is null. It replaces the
        /// list with a new empty one.
        /// </summary>
        private void Init()
        {
            // Interface id of the event source whose connection point is requested.
            Guid guid = typeof(_DTvcEvents).GUID;
            // The out argument writes straight into the field, so after a successful call the
            // connection point is ready for Advise.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out this.m_ConnectionPoint);
            // The list is created together with the connection point, so a null list always means
            // there is no connection point.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// After Dispose the container is still held, so a later add runs Init and advises again.
        /// </summary>
        public void Dispose()
        {
            this.Cleanup();
            // Cleanup has already run, so the finalizer is turned off to keep it from running
            // Cleanup a second time.
            System.GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Runs only if Dispose was not called, and it runs on the finalizer thread.
        /// </summary>
        ~_DTvcEvents_EventProvider()
        {
            this.Cleanup();
        }

        /// <summary>
        /// Unadvises every sink still in the list and releases the connection point, so the
        /// control holds no sink of this provider afterwards. A finalizer must not throw, so a
        /// failure here is dropped.
        /// </summary>
        private void Cleanup()
        {
            // Takes the same lock as add and remove, so cleanup cannot interleave with a handler
            // being added or removed.
            lock(this)
            {
                try
                {
                    // A null connection point means nothing is advised, so there is nothing to
                    // undo.
                    if (this.m_ConnectionPoint != null)
                    {
                        // If one Unadvise throws, the catch below skips the remaining sinks and
                        // the release, but the field is still cleared afterwards.
                        foreach (_DTvcEvents_SinkHelper helper in this.m_aEventSinkHelpers)
                        {
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        }
                        this.m_aEventSinkHelpers = null;
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    }
                }
                catch (System.Exception)
                {
                }
                // Cleared on every path, even after a failure, so a later add starts over through
                // Init.
                this.m_ConnectionPoint = null;
            }
        }
    }

    /// <summary>
    /// COM-created control class. Every member is extern and dispatched by DispId to the control.
    /// The source-interface string holds names separated by nulls and ends in a double null, as
    /// ComSourceInterfaces expects.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("TVCLib._DTvcEvents\0\0"), Guid("DFEB0DA6-D648-11D4-9C5F-EA48B7E9393D")]
    public class TvcClass : _DTvc, Tvc, _DTvcEvents_Event
    {
        // Methods
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(58)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Query([MarshalAs(UnmanagedType.BStr)] string cmd);
        /// <summary>
        /// Like every member of this class, this one is extern with no body. The runtime's COM
        /// interop makes the call to the control using the DispId given here, which must equal the
        /// one on _DTvc for the same member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(60)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ReadIEEEBlock(IEEEBinaryType DataType, ByteOrderingType ByteOrder, int maxElements);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(61)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ReadList(IEEEASCIIType DataType, [MarshalAs(UnmanagedType.BStr)] string ListSeperator);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(62)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ReadPartialString(int length);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(63)]
        public virtual extern void WriteByteArray([MarshalAs(UnmanagedType.Struct)] object Buffer);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(64)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ReadByteArray(int maxElements);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(65)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string StatusDescriptor(int Status);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(66)]
        public virtual extern void GetWaveform8K(CHANNEL_8K chan, TIMEBASE_8K timebase, [MarshalAs(UnmanagedType.Struct)] ref object wfm, ref double xincr, ref double xoffset, [MarshalAs(UnmanagedType.BStr)] ref string vUnits, [MarshalAs(UnmanagedType.BStr)] ref string hUnits);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(67)]
        public virtual extern void ReadToFile([MarshalAs(UnmanagedType.BStr)] string filename, int count, ref int retCnt);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(68)]
        public virtual extern void WriteFromFile([MarshalAs(UnmanagedType.BStr)] string filename, int count, ref int retCnt);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(70)]
        public virtual extern void HardcopyToClipboard();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Lock, Unlock, DeviceClear, WriteString and ReadString keep DispIds 53 to 57, as in
        /// _DTvc, even though they are listed here after the higher ids.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(53)]
        public virtual extern void Lock();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(54)]
        public virtual extern void Unlock();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(55)]
        public virtual extern void DeviceClear();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(56)]
        public virtual extern void WriteString([MarshalAs(UnmanagedType.BStr)] string cmd);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(57)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ReadString();
        /// <summary>
        /// Has the same ref parameters as the interface version, so the control's results come back
        /// in the caller's variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(59)]
        public virtual extern void GetWaveform(CHANNEL chan, [MarshalAs(UnmanagedType.Struct)] ref object wfm, ref double xincr, ref int trigPos, [MarshalAs(UnmanagedType.BStr)] ref string vUnits, [MarshalAs(UnmanagedType.BStr)] ref string hUnits);
        /// <summary>
        /// MethodImpl can only target methods, so each property places it on its get and set
        /// accessors separately.
        /// </summary>
        [DispId(7)]
        public virtual extern object FindList { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(1)]
        public virtual extern int SearchCriterion { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(8)]
        public virtual extern string Descriptor { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(9)]
        public virtual extern int ComponentVersion { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(10)]
        public virtual extern int SpecVersion { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(11)]
        public virtual extern int LockState { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(12)]
        public virtual extern short SoftwareManufacturerID { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(14)]
        public virtual extern int Timeout { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(15)]
        public virtual extern short HardwareInterfaceNumber { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(16)]
        public virtual extern string HardwareInterfaceName { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(17)]
        public virtual extern short HardwareInterfaceType { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(18)]
        public virtual extern string ResourceName { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(19)]
        public virtual extern string SessionType { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(20)]
        public virtual extern int MaximumQueueLength { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(21)]
        public virtual extern int BytesAvailable { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(22)]
        public virtual extern int BaudRate { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(23)]
        public virtual extern short DataBits { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(24)]
        public virtual extern VI_STATE ClearToSendState { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(25)]
        public virtual extern VI_STATE DataCarrierDetectState { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(26)]
        public virtual extern VI_STATE DataSetReadyState { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(27)]
        public virtual extern VI_STATE DataTerminalReadyState { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(28)]
        public virtual extern ASRL_END EndIn { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(29)]
        public virtual extern ASRL_END EndOut { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(30)]
        public virtual extern ASRL_FLOW FlowControl { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(31)]
        public virtual extern ASRL_PARITY Parity { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(32)]
        public virtual extern VI_STATE RingIndicatorState { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(33)]
        public virtual extern VI_STATE RequestToSendState { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(34)]
        public virtual extern ASRL_STOP_BIT StopBits { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(35)]
        public virtual extern short PrimaryAddress { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(36)]
        public virtual extern VI_STATE RENState { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(37)]
        public virtual extern bool RepeatedAddressingEnabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(38)]
        public virtual extern short SecondaryAddress { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(39)]
        public virtual extern bool UnaddressingEnabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(40)]
        public virtual extern string Address { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(41)]
        public virtual extern string Hostname { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(42)]
        public virtual extern string DeviceName { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(43)]
        public virtual extern string ReplacementCharacter { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(44)]
        public virtual extern string XONCharacter { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(45)]
        public virtual extern string XOFFCharacter { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(46)]
        public virtual extern bool SendEndEnabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(47)]
        public virtual extern string TerminationCharacter { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(48)]
        public virtual extern bool TerminationCharacterEnabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(49)]
        public virtual extern string InstrumentManufacturer { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(50)]
        public virtual extern string InstrumentModel { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(51)]
        public virtual extern int Status { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(2)]
        public virtual extern bool YModelEnabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(3)]
        public virtual extern double YOffset { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        public virtual extern double YMult { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        public virtual extern double YZero { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(6)]
        public virtual extern bool EnableExceptions { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(52)]
        public virtual extern bool FileAppendEnabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(71)]
        public virtual extern string InstrumentSettings { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// get_Attribute and set_Attribute share DispId 69, exactly as on _DTvc, so changing the id
        /// on one without the other splits the pair.
        /// </summary>
        [DispId(69)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object get_Attribute(ATTRIBUTE_TYPE type);
        [DispId(69)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_Attribute(ATTRIBUTE_TYPE type, object param0);
        /// <summary>
        /// Extern with no accessor bodies, so add and remove come from the runtime's COM interop
        /// rather than from code in this class.
        /// </summary>
        public virtual extern event _DTvcEvents_ServiceRequestEventHandler ServiceRequest;
    }

    /// <summary>
    /// Enum values cross to the control as plain ints, so renumbering any member changes what the
    /// control receives.
    /// </summary>
    [Guid("F0F97F8E-9383-11D2-AB42-00805FC73D0C")]
    public enum ASRL_END
    {
        /// <summary>
        /// Members without an explicit value take 0 and 1.
        /// </summary>
        VI_ASRL_END_NONE,
        VI_ASRL_END_LAST_BIT,
        /// <summary>
        /// The explicit values continue from the implicit 0 and 1, so the four members are 0
        /// through 3 with no gap.
        /// </summary>
        VI_ASRL_END_TERMCHAR = 2,
        VI_ASRL_END_BREAK = 3
    }

    [Guid("F0F97F8E-9383-11D2-AB42-00805FC73D0D")]
    public enum ASRL_FLOW
    {
        /// <summary>
        /// The nonzero values are distinct bits.
        /// </summary>
        VI_ASRL_FLOW_NONE,
        VI_ASRL_FLOW_XON_XOFF = 1,
        VI_ASRL_FLOW_RTS_CTS = 2,
        VI_ASRL_FLOW_DTR_DSR = 4
    }

    /// <summary>
    /// All values are implicit: NONE is 0, ODD 1, EVEN 2, MARK 3 and SPACE 4. Inserting a member in
    /// the middle would shift every later value.
    /// </summary>
    [Guid("F0F97F8E-9383-11D2-AB42-00805FC73D0B")]
    public enum ASRL_PARITY
    {
        VI_ASRL_PAR_NONE,
        VI_ASRL_PAR_ODD,
        VI_ASRL_PAR_EVEN,
        VI_ASRL_PAR_MARK,
        VI_ASRL_PAR_SPACE
    }

    /// <summary>
    /// No member is 0, so default(ASRL_STOP_BIT) names no stop-bit setting.
    /// </summary>
    [Guid("F0F97F8E-9383-11D2-AB42-00805FC73D0F")]
    public enum ASRL_STOP_BIT
    {
        /// <summary>
        /// Values are ten times the stop-bit count, so one and a half stop bits is 15.
        /// </summary>
        VI_ASRL_STOP_ONE = 10,
        VI_ASRL_STOP_ONE5 = 15,
        VI_ASRL_STOP_TWO = 20
    }

    /// <summary>
    /// Every hex entry here has 0x3fff in its upper 16 bits. The value, not the name, is what
    /// get_Attribute and set_Attribute send.
    /// </summary>
    [Guid("F0F97F8E-9383-11D2-AB42-00805FC73D05")]
    public enum ATTRIBUTE_TYPE
    {
        VI_ATTR_ASRL_AVAIL_NUM = 0x3fff00ac,
        VI_ATTR_ASRL_BAUD = 0x3fff0021,
        VI_ATTR_ASRL_CTS_STATE = 0x3fff00ae,
        VI_ATTR_ASRL_DATA_BITS = 0x3fff0022,
        VI_ATTR_ASRL_DCD_STATE = 0x3fff00af,
        VI_ATTR_ASRL_DSR_STATE = 0x3fff00b1,
        VI_ATTR_ASRL_DTR_STATE = 0x3fff00b2,
        VI_ATTR_ASRL_END_IN = 0x3fff00b3,
        VI_ATTR_ASRL_END_OUT = 0x3fff00b4,
        VI_ATTR_ASRL_FLOW_CNTRL = 0x3fff0025,
        VI_ATTR_ASRL_PARITY = 0x3fff0023,
        VI_ATTR_ASRL_REPLACE_CHAR = 0x3fff00be,
        VI_ATTR_ASRL_RI_STATE = 0x3fff00bf,
        VI_ATTR_ASRL_RTS_STATE = 0x3fff00c0,
        VI_ATTR_ASRL_STOP_BITS = 0x3fff0024,
        VI_ATTR_ASRL_XOFF_CHAR = 0x3fff00c2,
        VI_ATTR_ASRL_XON_CHAR = 0x3fff00c1,
        VI_ATTR_BUFFER = 0x3fff4027,
        VI_ATTR_CMDR_LA = 0x3fff006b,
        VI_ATTR_DEST_ACCESS_PRIV = 0x3fff0039,
        VI_ATTR_DEST_BYTE_ORDER = 0x3fff003a,
        VI_ATTR_DEST_INCREMENT = 0x3fff0041,
        VI_ATTR_DEV_STATUS_BYTE = 0x3fff0189,
        VI_ATTR_DMA_ALLOW_EN = 0x3fff001e,
        VI_ATTR_EVENT_TYPE = 0x3fff4010,
        VI_ATTR_FDC_CHNL = 0x3fff000d,
        VI_ATTR_FDC_GEN_SIGNAL_EN = 0x3fff0011,
        VI_ATTR_FDC_MODE = 0x3fff000f,
        VI_ATTR_FDC_USE_PAIR = 0x3fff0013,
        VI_ATTR_FILE_APPEND_EN = 0x3fff0192,
        VI_ATTR_GPIB_ADDR_STATE = 0x3fff005c,
        VI_ATTR_GPIB_ATN_STATE = 0x3fff0057,
        VI_ATTR_GPIB_CIC_STATE = 0x3fff005e,
        VI_ATTR_GPIB_HS488_CBL_LEN = 0x3fff0069,
        VI_ATTR_GPIB_NDAC_STATE = 0x3fff0062,
        VI_ATTR_GPIB_PRIMARY_ADDR = 0x3fff0172,
        VI_ATTR_GPIB_READDR_EN = 0x3fff001b,
        VI_ATTR_GPIB_REN_STATE = 0x3fff0181,
        VI_ATTR_GPIB_SECONDARY_ADDR = 0x3fff0173,
        VI_ATTR_GPIB_SRQ_STATE = 0x3fff0067,
        VI_ATTR_GPIB_SYS_CNTRL_STATE = 0x3fff0068,
        VI_ATTR_GPIB_UNADDR_EN = 0x3fff0184,
        VI_ATTR_IMMEDIATE_SERV = 0x3fff0100,
        /// <summary>
        /// Negative entries are ids with the top bit set, written in decimal because they do not
        /// fit a positive int. For example, -1073807127 is 0xBFFF00E9.
        /// </summary>
        VI_ATTR_INTF_INST_NAME = -1073807127,
        VI_ATTR_INTF_NUM = 0x3fff0176,
        VI_ATTR_INTF_PARENT_NUM = 0x3fff0101,
        VI_ATTR_INTF_TYPE = 0x3fff0171,
        VI_ATTR_INTR_STATUS_ID = 0x3fff4023,
        VI_ATTR_IO_PROT = 0x3fff001c,
        VI_ATTR_JOB_ID = 0x3fff4006,
        VI_ATTR_MAINFRAME_LA = 0x3fff0070,
        VI_ATTR_MANF_ID = 0x3fff00d9,
        VI_ATTR_MANF_NAME = -1073807246,
        VI_ATTR_MAX_QUEUE_LENGTH = 0x3fff0005,
        VI_ATTR_MEM_BASE = 0x3fff00ad,
        VI_ATTR_MEM_SIZE = 0x3fff00dd,
        VI_ATTR_MEM_SPACE = 0x3fff00de,
        VI_ATTR_MODEL_CODE = 0x3fff00df,
        VI_ATTR_MODEL_NAME = -1073807241,
        VI_ATTR_OPER_NAME = -1073790910,
        VI_ATTR_RD_BUF_OPER_MODE = 0x3fff002a,
        VI_ATTR_RECV_INTR_LEVEL = 0x3fff4041,
        VI_ATTR_RECV_TCPIP_ADDR = -1073790568,
        VI_ATTR_RECV_TRIG_ID = 0x3fff4012,
        VI_ATTR_RET_COUNT = 0x3fff4026,
        VI_ATTR_RM_SESSION = 0x3fff00c4,
        VI_ATTR_RSRC_CLASS = -1073807359,
        VI_ATTR_RSRC_IMPL_VERSION = 0x3fff0003,
        VI_ATTR_RSRC_LOCK_STATE = 0x3fff0004,
        VI_ATTR_RSRC_MANF_ID = 0x3fff0175,
        VI_ATTR_RSRC_MANF_NAME = -1073806988,
        VI_ATTR_RSRC_NAME = -1073807358,
        VI_ATTR_RSRC_SPEC_VERSION = 0x3fff0170,
        VI_ATTR_SEND_END_EN = 0x3fff0016,
        VI_ATTR_SIGP_STATUS_ID = 0x3fff4011,
        VI_ATTR_SLOT = 0x3fff00e8,
        VI_ATTR_SRC_ACCESS_PRIV = 0x3fff003c,
        VI_ATTR_SRC_BYTE_ORDER = 0x3fff003d,
        VI_ATTR_SRC_INCREMENT = 0x3fff0040,
        VI_ATTR_STATUS = 0x3fff4025,
        VI_ATTR_SUPPRESS_END_EN = 0x3fff0036,
        VI_ATTR_TCPIP_ADDR = -1073806955,
        VI_ATTR_TCPIP_DEVICE_NAME = -1073806951,
        VI_ATTR_TCPIP_HOSTNAME = -1073806954,
        VI_ATTR_TCPIP_KEEPALIVE = 0x3fff019b,
        VI_ATTR_TCPIP_NODELAY = 0x3fff019a,
        VI_ATTR_TCPIP_PORT = 0x3fff0197,
        VI_ATTR_TERMCHAR = 0x3fff0018,
        VI_ATTR_TERMCHAR_EN = 0x3fff0038,
        VI_ATTR_TMO_VALUE = 0x3fff001a,
        VI_ATTR_TRIG_ID = 0x3fff0177,
        VI_ATTR_USER_DATA = 0x3fff0007,
        VI_ATTR_VXI_DEV_CLASS = 0x3fff006c,
        VI_ATTR_VXI_LA = 0x3fff00d5,
        VI_ATTR_VXI_TRIG_STATUS = 0x3fff008d,
        VI_ATTR_VXI_TRIG_SUPPORT = 0x3fff0194,
        VI_ATTR_VXI_VME_INTR_STATUS = 0x3fff008b,
        VI_ATTR_VXI_VME_SYSFAIL_STATE = 0x3fff0094,
        VI_ATTR_WIN_ACCESS = 0x3fff00c3,
        VI_ATTR_WIN_ACCESS_PRIV = 0x3fff0045,
        VI_ATTR_WIN_BASE_ADDR = 0x3fff0098,
        VI_ATTR_WIN_BYTE_ORDER = 0x3fff0047,
        VI_ATTR_WIN_SIZE = 0x3fff009a,
        VI_ATTR_WR_BUF_OPER_MODE = 0x3fff002d
    }

    /// <summary>
    /// Carries no Guid attribute, unlike most enums here. default(ByteOrderingType) is
    /// ByteOrderingType_Normal.
    /// </summary>
    public enum ByteOrderingType
    {
        ByteOrderingType_Normal = 0,
        ByteOrderingType_Reversed = 1
    }

    [Guid("F0F97F8E-9383-11D2-AB42-00805FC73D08")]
    public enum CHANNEL
    {
        /// <summary>
        /// Numbering starts at 1, so default(CHANNEL) is 0, which names no member.
        /// </summary>
        CH1 = 1,
        /// <summary>
        /// Implicit numbering continues from CH1 = 1, so CH4 is 4 and MATH1 through MATH4 are 5
        /// through 8.
        /// </summary>
        CH2,
        CH3,
        CH4,
        MATH1,
        MATH2,
        MATH3,
        MATH4
    }

    [Guid("F0F97F8E-9383-11D2-AB42-00805FC78000")]
    public enum CHANNEL_8K
    {
        /// <summary>
        /// Starts at 1 as CHANNEL does, so a zero value names no channel. The MATH members follow
        /// on at 9 through 16.
        /// </summary>
        CH1_8K = 1,
        CH2_8K,
        CH3_8K,
        CH4_8K,
        CH5_8K,
        CH6_8K,
        CH7_8K,
        CH8_8K,
        MATH1_8K,
        MATH2_8K,
        MATH3_8K,
        MATH4_8K,
        MATH5_8K,
        MATH6_8K,
        MATH7_8K,
        MATH8_8K
    }

    /// <summary>
    /// The values are not contiguous: 6, 7 and 9 to 16 name no member, so casting an int from that
    /// gap yields an unnamed value. 0x11 is 17 and 0x12 is 18.
    /// </summary>
    public enum IEEEASCIIType
    {
        ASCIIType_I2 = 2,
        ASCIIType_I4 = 3,
        ASCIIType_R4 = 4,
        ASCIIType_R8 = 5,
        ASCIIType_BSTR = 8,
        ASCIIType_UI1 = 0x11,
        ASCIIType_I1 = 0x12
    }

    /// <summary>
    /// Each value matches the same-named IEEEASCIIType member, so a cast between the two enums
    /// keeps the element kind. No binary member has the value 8.
    /// </summary>
    public enum IEEEBinaryType
    {
        BinaryType_I2 = 2,
        BinaryType_I4 = 3,
        BinaryType_R4 = 4,
        BinaryType_R8 = 5,
        BinaryType_UI1 = 0x11,
        BinaryType_I1 = 0x12
    }

    [Guid("F0F97F8E-9383-11D2-AB42-00805FC78001")]
    public enum TIMEBASE_8K
    {
        /// <summary>
        /// Starts at 1, so default(TIMEBASE_8K) names no timebase.
        /// </summary>
        MAIN = 1,
        /// <summary>
        /// MAG1 is 2 and MAG2 is 3, continuing on from MAIN.
        /// </summary>
        MAG1,
        MAG2
    }

    /// <summary>
    /// Any int other than 0 and 1 cast to VI_BOOL names no member. The bool properties above use
    /// bool, not this enum.
    /// </summary>
    [Guid("F0F97F8E-9383-11D2-AB42-00805FC73D10")]
    public enum VI_BOOL
    {
        VI_TRUE = 1,
        /// <summary>
        /// default(VI_BOOL) is VI_FALSE.
        /// </summary>
        VI_FALSE = 0
    }

    /// <summary>
    /// Used by the line-state properties, such as ClearToSendState and RENState, which cross to the
    /// control as these int values.
    /// </summary>
    [Guid("F0F97F8E-9383-11D2-AB42-00805FC73D0A")]
    public enum VI_STATE
    {
        VI_STATE_ASSERTED = 1,
        VI_STATE_UNASSERTED = 0,
        /// <summary>
        /// default(VI_STATE) is VI_STATE_UNASSERTED. The unknown state is -1, not 0.
        /// </summary>
        VI_STATE_UNKNOWN = -1
    }
}
