/*
 * Mouse-move event handler matching the interface method's signature; ComVisible(false) hides it
 * from COM.
 */
using System.Runtime.InteropServices;

namespace EvviZa
{
	[ComVisible(false)]
	public delegate void _CustomConditionEvents_mouseMoveEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
