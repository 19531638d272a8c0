/*
 * Lets .NET code host a COM ActiveX control on a Windows Forms surface and call it through typed
 * members. AxHost drives the lifecycle. AttachInterfaces casts the created control to TVCLib._DTvc
 * and stores it in ocx. CreateSink then gives that same ocx and a new AxTvcEventMulticaster to a
 * ConnectionPointCookie, and DetachSink later disconnects through the stored cookie. Every public
 * property and method checks ocx and then forwards exactly one call to it, so ocx is the state
 * they all share. The control's event comes back in through RaiseOnServiceRequest, and compiler
 * warning 1591 for public members without XML comments is off until the matching restore at the
 * end.
 */
#pragma warning disable 1591

namespace AxTVCLib
{
    /// <summary>
    /// Hosts the ActiveX control registered under the class ID below. Properties and methods pass
    /// straight through to the control, and its service-request event is raised again as the .NET
    /// ServiceRequest event.
    /// </summary>
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.ComponentModel.DefaultEvent("ServiceRequest")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{dfeb0da6-d648-11d4-9c5f-ea48b7e9393d}")]
    public class AxTvc : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Typed view of the hosted control. It stays null until AttachInterfaces succeeds, and
        /// every member below checks it first, so a null here means the control has not been
        /// created or its cast failed.
        /// </summary>
        private TVCLib._DTvc ocx;
        /// <summary>
        /// Receives COM events from the control and forwards them to this wrapper. It is created in
        /// CreateSink and lives as long as the connection that cookie holds.
        /// </summary>
        private AxTvcEventMulticaster eventMulticaster;
        /// <summary>
        /// Keeps the event connection open. DetachSink uses it to disconnect, so it must be the
        /// same cookie that CreateSink made.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// The GUID passed to the base constructor must match the ClsidAttribute on the class.
        /// AxHost uses it to create the control, so if the two differ the wrapper may load a
        /// different control or none.
        /// </summary>
        public AxTvc() : 
                base("dfeb0da6-d648-11d4-9c5f-ea48b7e9393d")
        {
            // Lets the host's about-box command reach AboutBox below. That method throws when the
            // control is not yet attached.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
        }
        
        /// <summary>
        /// Hidden serialization keeps the designer from writing this property into form code. Every
        /// property of this kind is read and set at run time only, because the getter throws while
        /// no control is attached.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual object FindList
        {
            // FindList is the only property here typed object, so its value crosses COM as a
            // variant. The getter hands back the control's value with no conversion, and callers
            // must cast it to whatever runtime type the control chose.
            get
            {
                // Throwing InvalidActiveXStateException instead of letting a
                // NullReferenceException escape tells callers that the control is not attached
                // yet. The same check guards every property and method below.
                if ((this.ocx == null))
                {
                    // The first argument is a plain string literal, so the compiler does not
                    // update it when the property is renamed. Keep it equal to the member name so
                    // that the exception message points at the right member.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FindList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Nothing is cached in the wrapper. Each read calls the control again, so two
                // reads in a row return whatever the control reports at each moment.
                return this.ocx.FindList;
            }
            // The setter repeats the guard on its own, because a write can be the first call made
            // on the wrapper before any read has happened.
            set
            {
                if ((this.ocx == null))
                {
                    // PropertySet here, against PropertyGet in the getter, lets a caller catching
                    // the exception tell a failed write from a failed read of the same property.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FindList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value goes over unchanged. Since the type is object, any runtime type the
                // caller stores is passed on, and only the control can reject it.
                this.ocx.FindList = value;
            }
        }
        
        /// <summary>
        /// DispIdAttribute records the control's dispatch ID for this property, while the call
        /// itself goes through the _DTvc interface. The IDs follow the control's numbering, not the
        /// order of members here: this property carries 1 while FindList above carries 7.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int SearchCriterion
        {
            get
            {
                if ((this.ocx == null))
                {
                    // Same guard as FindList, with the literal "SearchCriterion" naming this
                    // property in the exception.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SearchCriterion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // An int is 32 bits, so any value from -2147483648 to 2147483647 can come back.
                // The wrapper applies no range of its own.
                return this.ocx.SearchCriterion;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SearchCriterion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // No validation happens before forwarding. If the control refuses the value, the
                // failure comes from the interop call itself, not from the
                // InvalidActiveXStateException guard above.
                this.ocx.SearchCriterion = value;
            }
        }
        
        /// <summary>
        /// A string property with DispId 8. Like every property in this class, it passes through to
        /// ocx with no local copy.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual string Descriptor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Descriptor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The string is returned exactly as the control supplies it, with no trimming or
                // conversion in the wrapper.
                return this.ocx.Descriptor;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Descriptor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The caller's string is forwarded without any length or content check.
                this.ocx.Descriptor = value;
            }
        }
        
        /// <summary>
        /// ComponentVersion is typed int and has both accessors, so the wrapper allows a write as
        /// well as a read. Whether a write is honored is decided by the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual int ComponentVersion
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ComponentVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned directly from the control, so the number reflects the attached control
                // instance, not anything stored by this class.
                return this.ocx.ComponentVersion;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ComponentVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // A write reaches the control unchanged. A rejection shows up as an exception from
                // this call.
                this.ocx.ComponentVersion = value;
            }
        }
        
        /// <summary>
        /// An int property with DispId 10, read and written through ocx like ComponentVersion just
        /// above.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual int SpecVersion
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SpecVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // No caching, so reading it twice costs two calls into the control.
                return this.ocx.SpecVersion;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SpecVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded as given, with no range check.
                this.ocx.SpecVersion = value;
            }
        }
        
        /// <summary>
        /// LockState is a separate int property. This class does not link it to the Lock and Unlock
        /// methods further down, and changing one here does not touch the other in the wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int LockState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LockState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The value is read from the control on every access.
                return this.ocx.LockState;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LockState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The int is passed on unchanged. Any meaning of particular values lives in the
                // control.
                this.ocx.LockState = value;
            }
        }
        
        /// <summary>
        /// Typed short, so only -32768 to 32767 fit. A caller holding an int must cast, and in
        /// unchecked code (short)40000 becomes -25536 before it ever reaches this setter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short SoftwareManufacturerID
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SoftwareManufacturerID", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control gives it, widened only if the caller assigns it to a
                // larger type.
                return this.ocx.SoftwareManufacturerID;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SoftwareManufacturerID", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The short is forwarded unchanged. The wrapper cannot see what the caller's value
                // was before any narrowing cast.
                this.ocx.SoftwareManufacturerID = value;
            }
        }
        
        /// <summary>
        /// Timeout is a plain int with no unit attached in this class. The number goes to the
        /// control unchanged, so a caller must use whatever unit the control expects.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual int Timeout
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Timeout", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Reports the control's current setting on each read. The wrapper keeps no
                // separate copy that could drift.
                return this.ocx.Timeout;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Timeout", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // No check here for zero or negative values. Any int is forwarded, and the control
                // decides how to treat it.
                this.ocx.Timeout = value;
            }
        }
        
        /// <summary>
        /// A short property, so the -32768 to 32767 limit applies to values the caller sets.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual short HardwareInterfaceNumber
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HardwareInterfaceNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read straight from the control.
                return this.ocx.HardwareInterfaceNumber;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HardwareInterfaceNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value is passed through as the short the caller supplied.
                this.ocx.HardwareInterfaceNumber = value;
            }
        }
        
        /// <summary>
        /// A string property with DispId 16. It sits beside the short HardwareInterfaceNumber and
        /// HardwareInterfaceType properties, but the wrapper treats all three independently.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string HardwareInterfaceName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HardwareInterfaceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returns the control's string with no conversion.
                return this.ocx.HardwareInterfaceName;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HardwareInterfaceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HardwareInterfaceName = value;
            }
        }
        
        /// <summary>
        /// Typed short like HardwareInterfaceNumber, with the same 16-bit range.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short HardwareInterfaceType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HardwareInterfaceType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Passed back unchanged from the control.
                return this.ocx.HardwareInterfaceType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HardwareInterfaceType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HardwareInterfaceType = value;
            }
        }
        
        /// <summary>
        /// A string property. Both get and set reach the control, and nothing in this class parses
        /// or validates the text.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string ResourceName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResourceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The string is returned as the control supplies it.
                return this.ocx.ResourceName;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResourceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The caller's string goes to the control unchanged, and nothing here compares it
                // with earlier values.
                this.ocx.ResourceName = value;
            }
        }
        
        /// <summary>
        /// A string property with DispId 19 that forwards both accessors with the usual guard.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual string SessionType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SessionType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as is from the control.
                return this.ocx.SessionType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SessionType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SessionType = value;
            }
        }
        
        /// <summary>
        /// An int property. The wrapper puts no lower or upper bound on it, so zero or negative
        /// values reach the control too.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual int MaximumQueueLength
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MaximumQueueLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read live from the control on every call.
                return this.ocx.MaximumQueueLength;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MaximumQueueLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded unchanged, and the control decides what an unusual value means.
                this.ocx.MaximumQueueLength = value;
            }
        }
        
        /// <summary>
        /// BytesAvailable has a setter as well as a getter in this wrapper. Whether writing it has
        /// any effect is decided entirely by the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int BytesAvailable
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BytesAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Each read asks the control afresh, so the number can change between two reads
                // without any call from the caller in between.
                return this.ocx.BytesAvailable;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BytesAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value is passed through. A failure from the control surfaces as an exception
                // from this call.
                this.ocx.BytesAvailable = value;
            }
        }
        
        /// <summary>
        /// An int property with DispId 22. The wrapper does not restrict it to any list of allowed
        /// values.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual int BaudRate
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BaudRate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned exactly as the control holds it.
                return this.ocx.BaudRate;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BaudRate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // A value such as 9600 is handed over unchanged. Nothing here checks it against a
                // list of accepted numbers, so the control alone decides if it is valid.
                this.ocx.BaudRate = value;
            }
        }
        
        /// <summary>
        /// Typed short, so a caller passing an int literal such as 8 needs no cast, but an int
        /// variable must be cast to short first.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        public virtual short DataBits
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataBits", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read back from the control each time.
                return this.ocx.DataBits;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataBits", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The short goes over unchanged.
                this.ocx.DataBits = value;
            }
        }
        
        /// <summary>
        /// Typed as the VI_STATE enum. C# lets any underlying integer be cast to an enum, so a
        /// value such as (TVCLib.VI_STATE)99 compiles and reaches the control even if the enum has
        /// no member for it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TVCLib.VI_STATE ClearToSendState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearToSendState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The enum value is returned as the control reports it, which may not match a
                // named member.
                return this.ocx.ClearToSendState;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearToSendState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // No Enum.IsDefined check is made, so only the control can reject an out-of-range
                // enum value.
                this.ocx.ClearToSendState = value;
            }
        }
        
        /// <summary>
        /// Another VI_STATE property, with DispId 25. The same enum rules apply: the wrapper
        /// forwards any cast value.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual TVCLib.VI_STATE DataCarrierDetectState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataCarrierDetectState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read directly from the control.
                return this.ocx.DataCarrierDetectState;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataCarrierDetectState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataCarrierDetectState = value;
            }
        }
        
        /// <summary>
        /// A VI_STATE property with DispId 26. Its getter and setter guard and forward exactly like
        /// the neighboring state properties.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TVCLib.VI_STATE DataSetReadyState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataSetReadyState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The returned value comes straight from the control.
                return this.ocx.DataSetReadyState;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataSetReadyState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataSetReadyState = value;
            }
        }
        
        /// <summary>
        /// A VI_STATE property with DispId 27. It is writable here, and the control decides whether
        /// a write is honored.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        public virtual TVCLib.VI_STATE DataTerminalReadyState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataTerminalReadyState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged from the control.
                return this.ocx.DataTerminalReadyState;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataTerminalReadyState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Any VI_STATE value, named or cast from an integer, is forwarded.
                this.ocx.DataTerminalReadyState = value;
            }
        }
        
        /// <summary>
        /// Typed ASRL_END with DispId 28. EndIn and EndOut share the enum type but are separate
        /// properties, and setting one leaves the other untouched in the wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TVCLib.ASRL_END EndIn
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndIn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read straight from the control.
                return this.ocx.EndIn;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndIn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The enum value is forwarded unchanged.
                this.ocx.EndIn = value;
            }
        }
        
        /// <summary>
        /// The output-side counterpart of EndIn, with DispId 29 and the same enum type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TVCLib.ASRL_END EndOut
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndOut", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read live from the control.
                return this.ocx.EndOut;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndOut", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded without validation. An ASRL_END value cast from an arbitrary integer
                // still reaches the control.
                this.ocx.EndOut = value;
            }
        }
        
        /// <summary>
        /// Typed ASRL_FLOW. As with every enum property here, undefined integer values can be cast
        /// in and are passed on.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        public virtual TVCLib.ASRL_FLOW FlowControl
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FlowControl", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The control's current value is returned with no translation.
                return this.ocx.FlowControl;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FlowControl", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The wrapper forwards the enum and leaves all checking to the control.
                this.ocx.FlowControl = value;
            }
        }
        
        /// <summary>
        /// Typed ASRL_PARITY with DispId 31.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        public virtual TVCLib.ASRL_PARITY Parity
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Parity", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control reports it.
                return this.ocx.Parity;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Parity", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Passed through unchanged. If the control rejects the value, the exception comes
                // from this call.
                this.ocx.Parity = value;
            }
        }
        
        /// <summary>
        /// A VI_STATE property with DispId 32, guarded and forwarded like the other state
        /// properties above.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TVCLib.VI_STATE RingIndicatorState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RingIndicatorState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read from the control each time it is accessed.
                return this.ocx.RingIndicatorState;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RingIndicatorState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RingIndicatorState = value;
            }
        }
        
        /// <summary>
        /// A VI_STATE property with DispId 33. It has both accessors, unlike nothing else here,
        /// since every property in the class is read-write at the wrapper level.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        public virtual TVCLib.VI_STATE RequestToSendState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RequestToSendState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The value comes straight from the control.
                return this.ocx.RequestToSendState;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RequestToSendState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded unchanged to the control.
                this.ocx.RequestToSendState = value;
            }
        }
        
        /// <summary>
        /// Typed ASRL_STOP_BIT. The enum's underlying values are defined by the type library, and
        /// the wrapper does not interpret them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TVCLib.ASRL_STOP_BIT StopBits
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StopBits", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned without translation.
                return this.ocx.StopBits;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StopBits", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Any ASRL_STOP_BIT value, named or not, is forwarded.
                this.ocx.StopBits = value;
            }
        }
        
        /// <summary>
        /// Typed short with DispId 35. PrimaryAddress and SecondaryAddress are separate properties,
        /// and the wrapper keeps no relation between them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short PrimaryAddress
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrimaryAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read live from the control.
                return this.ocx.PrimaryAddress;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrimaryAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The short is passed through. No range is checked here, so negative values reach
                // the control as well.
                this.ocx.PrimaryAddress = value;
            }
        }
        
        /// <summary>
        /// A VI_STATE property with DispId 36, forwarded like the other state properties.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TVCLib.VI_STATE RENState
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RENState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged from the control.
                return this.ocx.RENState;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RENState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RENState = value;
            }
        }
        
        /// <summary>
        /// A bool property. Only true or false can be passed from C#, so there is no range to
        /// check.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool RepeatedAddressingEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RepeatedAddressingEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The control's current flag is read on every access.
                return this.ocx.RepeatedAddressingEnabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RepeatedAddressingEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded as given.
                this.ocx.RepeatedAddressingEnabled = value;
            }
        }
        
        /// <summary>
        /// Typed short, with the same 16-bit range and casting needs as PrimaryAddress.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        public virtual short SecondaryAddress
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SecondaryAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read directly from the control.
                return this.ocx.SecondaryAddress;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SecondaryAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The short value is passed through unchanged.
                this.ocx.SecondaryAddress = value;
            }
        }
        
        /// <summary>
        /// A bool property with DispId 39, handled the same way as RepeatedAddressingEnabled.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool UnaddressingEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnaddressingEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control reports it.
                return this.ocx.UnaddressingEnabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnaddressingEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnaddressingEnabled = value;
            }
        }
        
        /// <summary>
        /// Address is a string property, unrelated in this wrapper to PrimaryAddress and
        /// SecondaryAddress. Writing one does not update the others here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        public virtual string Address
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Address", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The string comes back exactly as the control returns it.
                return this.ocx.Address;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Address", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The caller's text is forwarded without parsing or validation.
                this.ocx.Address = value;
            }
        }
        
        /// <summary>
        /// A string property with DispId 41 that passes straight through to the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        public virtual string Hostname
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Hostname", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read from the control on every access.
                return this.ocx.Hostname;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Hostname", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Hostname = value;
            }
        }
        
        /// <summary>
        /// A string property with DispId 42, forwarded in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged.
                return this.ocx.DeviceName;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceName = value;
            }
        }
        
        /// <summary>
        /// Typed string rather than char, so the wrapper does not limit its length. A string of
        /// several characters is forwarded as is, and the control decides what to do with it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        public virtual string ReplacementCharacter
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReplacementCharacter", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The control's string is returned without conversion.
                return this.ocx.ReplacementCharacter;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReplacementCharacter", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Passed through with no length check.
                this.ocx.ReplacementCharacter = value;
            }
        }
        
        /// <summary>
        /// Also typed string, like ReplacementCharacter, so the same lack of a length limit
        /// applies.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        public virtual string XONCharacter
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XONCharacter", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control gives it.
                return this.ocx.XONCharacter;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XONCharacter", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XONCharacter = value;
            }
        }
        
        /// <summary>
        /// The pair to XONCharacter, with DispId 45. The two are set independently, and the wrapper
        /// does not compare them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string XOFFCharacter
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XOFFCharacter", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read live from the control.
                return this.ocx.XOFFCharacter;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XOFFCharacter", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XOFFCharacter = value;
            }
        }
        
        /// <summary>
        /// A bool property with DispId 46, guarded and forwarded like every other.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        public virtual bool SendEndEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendEndEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned directly from the control.
                return this.ocx.SendEndEnabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendEndEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SendEndEnabled = value;
            }
        }
        
        /// <summary>
        /// Typed string. TerminationCharacter and TerminationCharacterEnabled below are separate
        /// properties, and changing one does not change the other in this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string TerminationCharacter
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TerminationCharacter", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The string is returned unchanged.
                return this.ocx.TerminationCharacter;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TerminationCharacter", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded without checking its length or content.
                this.ocx.TerminationCharacter = value;
            }
        }
        
        /// <summary>
        /// The bool companion of TerminationCharacter, with DispId 48. Any link between the two is
        /// handled by the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        public virtual bool TerminationCharacterEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TerminationCharacterEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read from the control each time.
                return this.ocx.TerminationCharacterEnabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TerminationCharacterEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Passed on as given.
                this.ocx.TerminationCharacterEnabled = value;
            }
        }
        
        /// <summary>
        /// A string property with DispId 49. It is writable at the wrapper level, and the control
        /// decides whether a write is honored.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        public virtual string InstrumentManufacturer
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InstrumentManufacturer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned exactly as the control supplies it.
                return this.ocx.InstrumentManufacturer;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InstrumentManufacturer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.InstrumentManufacturer = value;
            }
        }
        
        /// <summary>
        /// A string property with DispId 50, read and written through ocx.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        public virtual string InstrumentModel
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InstrumentModel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The control's value is returned with no caching.
                return this.ocx.InstrumentModel;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InstrumentModel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.InstrumentModel = value;
            }
        }
        
        /// <summary>
        /// An int with DispId 51. Its value can be handed to StatusDescriptor further down to get
        /// text for it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int Status
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Status", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read live, so the value reflects the control's state at the moment of the call.
                return this.ocx.Status;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Status", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Status = value;
            }
        }
        
        /// <summary>
        /// A bool with DispId 2. It belongs to the group with IDs 2 to 6 that is declared near the
        /// end of the class, which again shows that declaration order and dispatch ID are
        /// unrelated.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool YModelEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YModelEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control reports it.
                return this.ocx.YModelEnabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YModelEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded unchanged.
                this.ocx.YModelEnabled = value;
            }
        }
        
        /// <summary>
        /// Typed double. NaN or infinity are forwarded as well, because nothing here checks the
        /// value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double YOffset
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YOffset", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The double comes back from the control without rounding or conversion.
                return this.ocx.YOffset;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YOffset", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Passed through as given.
                this.ocx.YOffset = value;
            }
        }
        
        /// <summary>
        /// Another double, with DispId 4, handled like YOffset. The wrapper does not combine
        /// YOffset, YMult or YZero, and each is read and written on its own.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual double YMult
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YMult", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned directly from the control.
                return this.ocx.YMult;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YMult", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.YMult = value;
            }
        }
        
        /// <summary>
        /// A double with DispId 5. Like YOffset and YMult, any double value including NaN is
        /// forwarded.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual double YZero
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YZero", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read from the control with no local copy.
                return this.ocx.YZero;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YZero", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.YZero = value;
            }
        }
        
        /// <summary>
        /// A bool with DispId 6. Whatever this flag changes happens inside the control, and the
        /// wrapper's own InvalidActiveXStateException guard runs whatever its value is.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual bool EnableExceptions
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EnableExceptions", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EnableExceptions;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EnableExceptions", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded as given. The wrapper's behavior does not depend on the value written
                // here.
                this.ocx.EnableExceptions = value;
            }
        }
        
        /// <summary>
        /// A bool with DispId 52, guarded and forwarded like the other flags.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        public virtual bool FileAppendEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileAppendEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged from the control.
                return this.ocx.FileAppendEnabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileAppendEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileAppendEnabled = value;
            }
        }
        
        /// <summary>
        /// A string property carrying DispId 71, the highest ID in this class. As with the others,
        /// the ID comes from the control's numbering, not from the order here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        public virtual string InstrumentSettings
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InstrumentSettings", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The whole string comes back from the control as one value, and this class does
                // not split or parse it.
                return this.ocx.InstrumentSettings;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InstrumentSettings", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The caller's string is forwarded without checks, so only the control can reject
                // a malformed value.
                this.ocx.InstrumentSettings = value;
            }
        }
        
        /// <summary>
        /// Raised through RaiseOnServiceRequest only after CreateSink has connected to the control.
        /// Handlers run on whatever thread the control uses to fire its event.
        /// </summary>
        public event System.EventHandler ServiceRequest;
        
        /// <summary>
        /// Generic read of a control attribute selected by the ATTRIBUTE_TYPE value. The result is
        /// an untyped variant whose runtime type depends on the attribute.
        /// </summary>
        public virtual object get_Attribute(TVCLib.ATTRIBUTE_TYPE type)
        {
            // Methods use ActiveXInvokeKind.MethodInvoke in the exception, unlike the PropertyGet
            // and PropertySet kinds used by the properties.
            if ((this.ocx == null))
            {
                // The literal "get_Attribute" is what appears in the exception, so it should track
                // the method's name if that changes.
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Attribute", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The control's return value is returned as is, with no conversion.
            return this.ocx.get_Attribute(type);
        }
        
        /// <summary>
        /// Generic write of a control attribute. The value is passed as an object and the control
        /// decides whether its type is acceptable.
        /// </summary>
        public virtual void set_Attribute(TVCLib.ATTRIBUTE_TYPE type, object param0)
        {
            // Reading and writing an attribute are two separate methods. Pass the same
            // ATTRIBUTE_TYPE to both to read back a value that was written.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_Attribute", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Both arguments reach the control unchanged, including a null param0, whose handling
            // is left to the interop layer and the control.
            this.ocx.set_Attribute(type, param0);
        }
        
        /// <summary>
        /// Passes straight through to the control. Any waiting or failure behavior comes from the
        /// control, not from this wrapper.
        /// </summary>
        public virtual void Lock()
        {
            // Nothing in the wrapper records that Lock was called, so pairing each Lock with an
            // Unlock is up to the caller.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Lock", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // One call into the control with no arguments and no return value.
            this.ocx.Lock();
        }
        
        /// <summary>
        /// Passes straight through to the control, like Lock.
        /// </summary>
        public virtual void Unlock()
        {
            // The wrapper keeps no count of Lock calls, so an Unlock without an earlier Lock is
            // forwarded all the same.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Unlock", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Forwarded directly to the control.
            this.ocx.Unlock();
        }
        
        /// <summary>
        /// Passes straight through to the control.
        /// </summary>
        public virtual void DeviceClear()
        {
            // Guarded the same way as every method, so calling it before the control is attached
            // throws rather than doing nothing.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceClear", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A single argument-less call. Any effect comes from the control.
            this.ocx.DeviceClear();
        }
        
        /// <summary>
        /// The command string goes to the control unchanged. Termination handling depends on the
        /// control's own settings.
        /// </summary>
        public virtual void WriteString(string cmd)
        {
            // Requires an attached control like every other member. Writing before attachment
            // throws instead of being queued.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WriteString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The command string is handed over unchanged, with no terminator added or removed by
            // the wrapper.
            this.ocx.WriteString(cmd);
        }
        
        /// <summary>
        /// Reads from the control. How long the read may block depends on the control, and Timeout
        /// is one of the settings it exposes.
        /// </summary>
        public virtual string ReadString()
        {
            // The guard runs before any read is attempted, so no partial read happens when the
            // control is missing.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The string is returned exactly as the control produces it.
            return this.ocx.ReadString();
        }
        
        /// <summary>
        /// A single call into the control that takes a command and returns a reply string.
        /// </summary>
        public virtual string Query(string cmd)
        {
            // Guarded like WriteString and ReadString.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Query", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The wrapper adds nothing between sending the command and receiving the reply. Any
            // pairing of command and reply is done inside the control.
            return this.ocx.Query(cmd);
        }
        
        /// <summary>
        /// The five ref arguments are filled in by the control. The caller supplies variables, and
        /// after the call wfm holds the waveform data, xincr the spacing between samples, trigPos
        /// the trigger position, and vUnits and hUnits the unit strings.
        /// </summary>
        public virtual void GetWaveform(TVCLib.CHANNEL chan, ref object wfm, ref double xincr, ref int trigPos, ref string vUnits, ref string hUnits)
        {
            // The guard runs before any ref argument is touched, so on failure the caller's five
            // variables keep their earlier values.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetWaveform", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Forwards the arguments by reference so that values written by the control reach the
            // caller's variables.
            this.ocx.GetWaveform(chan, ref wfm, ref xincr, ref trigPos, ref vUnits, ref hUnits);
        }
        
        /// <summary>
        /// maxElements is passed to the control unchanged. The returned object is whatever array
        /// the control builds for the requested data type and byte order.
        /// </summary>
        public virtual object ReadIEEEBlock(TVCLib.IEEEBinaryType dataType, TVCLib.ByteOrderingType byteOrder, int maxElements)
        {
            // Guarded before any of the three arguments are used.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadIEEEBlock", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // All three arguments go to the control unchanged, including zero or negative
            // maxElements. The result must be cast by the caller to the array type the control
            // built.
            return this.ocx.ReadIEEEBlock(dataType, byteOrder, maxElements);
        }
        
        /// <summary>
        /// The separator is passed to the control as given. The returned object is the control's
        /// parsed list.
        /// </summary>
        public virtual object ReadList(TVCLib.IEEEASCIIType dataType, string listSeperator)
        {
            // Guarded like the other read methods.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The separator string is forwarded exactly as given, so an unusual separator is only
            // handled, or rejected, by the control.
            return this.ocx.ReadList(dataType, listSeperator);
        }
        
        /// <summary>
        /// length is passed to the control unchanged and no range check is done here.
        /// </summary>
        public virtual string ReadPartialString(int length)
        {
            // The guard comes first, so a bad length is never seen when the control is not
            // attached.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadPartialString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The result is whatever string the control returns for that length, which this
            // wrapper does not compare with the length asked for.
            return this.ocx.ReadPartialString(length);
        }
        
        /// <summary>
        /// buffer is typed as object so that it can cross COM as a variant. The control decides
        /// which array types it accepts.
        /// </summary>
        public virtual void WriteByteArray(object buffer)
        {
            // A byte[] passed here is boxed to object automatically. The wrapper does not check
            // its element type or size.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WriteByteArray", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The object is forwarded as is, and the control decides whether its array type is
            // acceptable.
            this.ocx.WriteByteArray(buffer);
        }
        
        /// <summary>
        /// maxElements is passed through. The result comes back as an object and must be cast by
        /// the caller.
        /// </summary>
        public virtual object ReadByteArray(int maxElements)
        {
            // Guarded before maxElements is used.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadByteArray", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returned as object. A typical caller casts it back to an array, and that cast fails
            // at run time if the control returned a different type.
            return this.ocx.ReadByteArray(maxElements);
        }
        
        /// <summary>
        /// Turns a status code, such as the value read from Status, into text by asking the
        /// control.
        /// </summary>
        public virtual string StatusDescriptor(int status)
        {
            // Any int can be passed, not only values read from Status, because no check is made
            // here.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusDescriptor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The text comes from the control for the code given. The wrapper keeps no table of
            // its own.
            return this.ocx.StatusDescriptor(status);
        }
        
        /// <summary>
        /// Works like GetWaveform but also takes a timebase. It returns a horizontal offset in
        /// xoffset where GetWaveform returns a trigger position.
        /// </summary>
        public virtual void GetWaveform8K(TVCLib.CHANNEL_8K chan, TVCLib.TIMEBASE_8K timebase, ref object wfm, ref double xincr, ref double xoffset, ref string vUnits, ref string hUnits)
        {
            // Guarded before any ref argument is touched, as in GetWaveform.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetWaveform8K", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Both enum arguments and all five ref arguments are forwarded in order, so values
            // written by the control reach the caller's variables.
            this.ocx.GetWaveform8K(chan, timebase, ref wfm, ref xincr, ref xoffset, ref vUnits, ref hUnits);
        }
        
        /// <summary>
        /// retCnt is written by the control. Read it after the call instead of relying on count,
        /// which is only passed in.
        /// </summary>
        public virtual void ReadToFile(string filename, int count, ref int retCnt)
        {
            // C# requires a ref argument to be definitely assigned, so the caller must initialize
            // retCnt, for example to 0, before the call.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadToFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // filename and count go to the control unchanged, and the wrapper does not check that
            // the path exists.
            this.ocx.ReadToFile(filename, count, ref retCnt);
        }
        
        /// <summary>
        /// As with ReadToFile, the control reports the count it handled through retCnt.
        /// </summary>
        public virtual void WriteFromFile(string filename, int count, ref int retCnt)
        {
            // Guarded like ReadToFile, so retCnt is left as the caller set it if the control is
            // not attached.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WriteFromFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // All three arguments are forwarded, and retCnt is written back through the reference
            // by the control.
            this.ocx.WriteFromFile(filename, count, ref retCnt);
        }
        
        /// <summary>
        /// Passes straight through to the control. Where the clipboard content comes from is
        /// decided inside the control.
        /// </summary>
        public virtual void HardcopyToClipboard()
        {
            // Guarded like every other method.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HardcopyToClipboard", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A single call with no arguments and no return value, so any outcome other than an
            // exception is not visible here.
            this.ocx.HardcopyToClipboard();
        }
        
        /// <summary>
        /// Also used as the AboutBoxDelegate set in the constructor, so it is subject to the same
        /// null check as every other member.
        /// </summary>
        public virtual void AboutBox()
        {
            // Because the constructor wires this method up as the about-box delegate, this guard
            // is also what runs when the host asks for the about box before attachment.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Forwarded directly to the control.
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// CreateSink passes this.ocx to the cookie, so it relies on AttachInterfaces having set
        /// that field first. If ocx is still null, creating the cookie fails inside the try below
        /// and no events are connected.
        /// </summary>
        protected override void CreateSink()
        {
            // Both statements share one try. If the multicaster is created but the cookie
            // constructor throws, eventMulticaster stays set while cookie keeps whatever it held
            // before, which is null on a first attach.
            try
            {
                // The multicaster needs this wrapper so it can call back into
                // RaiseOnServiceRequest when the control fires an event.
                this.eventMulticaster = new AxTvcEventMulticaster(this);
                // Connects the multicaster to the control's event interface. If this throws, the
                // exception is swallowed and the control still works, but ServiceRequest is never
                // raised.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(TVCLib._DTvcEvents));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// The cookie and eventMulticaster fields are not cleared after disconnecting, so they
        /// still refer to the closed connection until a later CreateSink replaces them.
        /// </summary>
        protected override void DetachSink()
        {
            // Any exception from Disconnect is swallowed as well, so a detach never fails visibly
            // even when the connection was never made.
            try
            {
                // Closes the connection that CreateSink opened. If CreateSink failed, cookie is
                // still null, and the exception that follows is swallowed here.
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Within this class ocx is assigned only here. Every guarded member depends on this one
        /// assignment succeeding.
        /// </summary>
        protected override void AttachInterfaces()
        {
            // The catch swallows the cast failure, so AttachInterfaces itself never throws and the
            // problem only appears on the first member call.
            try
            {
                // GetOcx returns the raw control object. If the cast to the dispatch interface
                // throws, the exception is swallowed and ocx stays null, so every later property
                // or method call throws InvalidActiveXStateException rather than failing here.
                this.ocx = ((TVCLib._DTvc)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Called by the event multicaster when the control signals a service request. The sender
        /// and arguments are passed on unchanged to every ServiceRequest handler.
        /// </summary>
        internal void RaiseOnServiceRequest(object sender, System.EventArgs e)
        {
            // With no subscribers the event field is null, so this check stops a
            // NullReferenceException when the control fires with nobody listening.
            if ((this.ServiceRequest != null))
            {
                // The sender and arguments from the multicaster are passed on unchanged. An
                // exception thrown by a handler is not caught here and propagates back to the
                // caller of RaiseOnServiceRequest.
                this.ServiceRequest(sender, e);
            }
        }
    }
}
#pragma warning restore 1591
