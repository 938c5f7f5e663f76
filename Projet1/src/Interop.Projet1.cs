/*
 * Declares the managed COM interop types for an ActiveX control: a dispatch-only source interface
 * with two parameterless events, a dual interface of short and string property accessors plus
 * three methods, the coclass that creates the COM object, and a sink class that passes incoming
 * event calls to delegates. Client code creates the object through the UserControl1 interface,
 * whose CoClass attribute maps construction to UserControl1Class. The class's extern members are
 * forwarded by the runtime to the COM object. Events flow the other way: the control calls MouseIn
 * or PictureClick on a registered __UserControl1_SinkHelper, which invokes whichever delegate is
 * set.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Projet1
{
	/// <summary>
	/// Handler type for the MouseIn event; it takes no arguments, matching the source interface
	/// method, so nothing is marshaled into a handler.
	/// </summary>
	[ComVisible(false)]
	public delegate void __UserControl1_MouseInEventHandler();

	/// <summary>
	/// Handler type for the PictureClick event, also parameterless to match its source method.
	/// </summary>
	[ComVisible(false)]
	public delegate void __UserControl1_PictureClickEventHandler();

	/// <summary>
	/// Outgoing event interface; because it is dispatch-only, the control raises each event through
	/// IDispatch::Invoke with DispId 1 or 2, so those ids must stay as declared.
	/// </summary>
	[ComImport]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("F2C9A950-9DB2-4694-B6BC-AB6DA72FD9B7")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
	public interface __UserControl1
	{
		/// <summary>
		/// PreserveSig on a void method means a failing HRESULT from this call is discarded instead
		/// of being turned into an exception.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1)]
		[PreserveSig]
		void MouseIn();

		/// <summary>
		/// Same PreserveSig behavior, set here through MethodImplOptions instead of the separate
		/// attribute.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void PictureClick();
	}

	/// <summary>
	/// Main control interface; FDual lets callers bind through the vtable or through IDispatch, so
	/// the member order fixes vtable slots and must not be rearranged.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("07092DCE-FD16-478D-A0E3-80EF91B7FF1C")]
	public interface _UserControl1
	{
		/// <summary>
		/// Each property is a get/set pair sharing one DispId, and IDispatch::Invoke tells them
		/// apart by its put or get flag. The setter takes the value by reference, so the value goes
		/// in and any value the control writes back returns to the caller.
		/// </summary>
		[DispId(1745027078)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void set_PictureWidth([In] [Out] ref short p0);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1745027078)]
		short get_PictureWidth();

		[DispId(1745027077)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void set_PictureHeight([In] [Out] ref short p0);

		[DispId(1745027077)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		short get_PictureHeight();

		[DispId(1745027076)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void set_ShapeWidth([In] [Out] ref short p0);

		[DispId(1745027076)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		short get_ShapeWidth();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1745027075)]
		void set_ShapeHeight([In] [Out] ref short p0);

		[DispId(1745027075)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		short get_ShapeHeight();

		[DispId(1745027074)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void set_TitleLeft([In] [Out] ref short p0);

		[DispId(1745027074)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		short get_TitleLeft();

		/// <summary>
		/// String properties are marshaled as BSTRs; the setter's ref string is converted to a BSTR
		/// on the way in and back to a managed string on return.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1745027073)]
		void set_Title([MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string p0);

		[DispId(1745027073)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_Title();

		[DispId(1745027072)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void set_Picture([MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string p0);

		[DispId(1745027072)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_Picture();

		/// <summary>
		/// Separate from the MouseIn event on the source interface: this is a callable method with
		/// its own DispId, so calling it and handling the event are different operations.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809355)]
		void MouseIn();

		/// <summary>
		/// Parameterless method reached by DispId; what it does happens inside the control, not in
		/// managed code.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809356)]
		void ColoreIt();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809357)]
		void UnColorIt();
	}

	/// <summary>
	/// Coclass interface of the control: the dual interface and the event interface under the
	/// name that the type library gives the control.
	/// </summary>
	[ComImport]
	[Guid("07092DCE-FD16-478D-A0E3-80EF91B7FF1C")]
	[CoClass(typeof(UserControl1Class))]
	public interface UserControl1 : _UserControl1, __UserControl1_Event
	{
	}

	/// <summary>
	/// Managed view of the source interface, served by __UserControl1_EventProvider.
	/// </summary>
	[ComVisible(false)]
	[ComEventInterface(typeof(__UserControl1), typeof(__UserControl1_EventProvider))]
	public interface __UserControl1_Event
	{
	}

	/// <summary>
	/// Constructing this class creates the COM object registered under this Guid. ClassInterface
	/// None stops a class interface from being generated, and ComSourceInterfaces names
	/// __UserControl1 as the event source in a null-terminated list.
	/// </summary>
	[ComImport]
    [Guid("01581D8D-EE61-42E1-B58C-01ABB08689D8")]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("Projet1.__UserControl1\0\0")]
	public class UserControl1Class : _UserControl1, UserControl1, __UserControl1_Event
	{
		/// <summary>
		/// Every member here is virtual extern with InternalCall, so none has a managed body; the
		/// runtime dispatches each call to the COM object, and the DispIds must match those on
		/// _UserControl1.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1745027078)]
		public virtual extern void set_PictureWidth([In] [Out] ref short p0);

		[DispId(1745027078)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short get_PictureWidth();

		[DispId(1745027077)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_PictureHeight([In] [Out] ref short p0);

		[DispId(1745027077)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short get_PictureHeight();

		[DispId(1745027076)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ShapeWidth([In] [Out] ref short p0);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1745027076)]
		public virtual extern short get_ShapeWidth();

		[DispId(1745027075)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ShapeHeight([In] [Out] ref short p0);

		[DispId(1745027075)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short get_ShapeHeight();

		[DispId(1745027074)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_TitleLeft([In] [Out] ref short p0);

		[DispId(1745027074)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short get_TitleLeft();

		[DispId(1745027073)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_Title([MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string p0);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1745027073)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_Title();

		[DispId(1745027072)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_Picture([MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string p0);

		[DispId(1745027072)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_Picture();

		/// <summary>
		/// Uses the interface method's DispId, not the event's DispId 1.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809355)]
		public virtual extern void MouseIn();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809356)]
		public virtual extern void ColoreIt();

		[DispId(1610809357)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void UnColorIt();
	}

	/// <summary>
	/// Sink object given to the control as the event receiver; each incoming event call is
	/// forwarded to one delegate field.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class __UserControl1_SinkHelper : __UserControl1
	{
		/// <summary>
		/// Receives MouseIn events; when left null, that event is dropped.
		/// </summary>
		public __UserControl1_MouseInEventHandler m_MouseInDelegate;

		public __UserControl1_PictureClickEventHandler m_PictureClickDelegate;

		/// <summary>
		/// Starts at zero, and nothing in this class reads or changes it later, so it is set by
		/// whatever code registers the sink.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// Called by the control when it raises MouseIn; the null check keeps an unassigned handler
		/// from throwing NullReferenceException.
		/// </summary>
		public void MouseIn()
		{
			if (m_MouseInDelegate != null)
			{
				m_MouseInDelegate();
			}
		}

		/// <summary>
		/// Same pattern for PictureClick: forwards only when a handler is assigned.
		/// </summary>
		public void PictureClick()
		{
			if (m_PictureClickDelegate != null)
			{
				m_PictureClickDelegate();
			}
		}

		/// <summary>
		/// Internal constructor, so only this assembly creates sinks; every field starts empty
		/// until a handler and cookie are set.
		/// </summary>
		internal __UserControl1_SinkHelper()
		{
			m_dwCookie = 0;
			m_MouseInDelegate = null;
			m_PictureClickDelegate = null;
		}
	}
}
