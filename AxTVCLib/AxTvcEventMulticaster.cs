/*
 * Receives the TVCLib control's COM events and forwards each ServiceRequest to the owning AxTvc
 * wrapper.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace AxTVCLib
{
	[ClassInterface(ClassInterfaceType.None)]
	public class AxTvcEventMulticaster : TVCLib._DTvcEvents
	{
		private AxTvc parent;
		public AxTvcEventMulticaster(AxTvc parent)
		{
			this.parent = parent;
		}

		public virtual void ServiceRequest()
		{
			// The wrapper is the sender, with empty event arguments.
			parent.RaiseOnServiceRequest(parent, new System.EventArgs());
		}
	}
}
