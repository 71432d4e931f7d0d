/*
 * Bridges a COM event source to .NET delegates, and declares the COM interfaces, enums and
 * delegate types that the bridge uses. An event provider wraps an object that is cast to
 * UCOMIConnectionPointContainer. The first handler added looks up the connection point, and later
 * additions reuse it. Each added handler gets its own sink helper, which is advised on the
 * connection point, keeps the returned cookie and forwards incoming calls to its one delegate.
 * Removing a handler unadvises its helper by that cookie, and removing the last one releases the
 * connection point, so the next addition starts again with a fresh lookup.
 */
namespace eldaVik
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	
	/// <summary>
	/// Sink object for the dock's event interface. It carries only the connection cookie, which
	/// stays zero until whoever advises it stores the real value.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class __dalvinexCommandBarDock_SinkHelper : __dalvinexCommandBarDock
	{
		/// <summary>
		/// Cookie returned by Advise, needed later to Unadvise this sink; zero means not yet
		/// advised.
		/// </summary>
		public int m_dwCookie;
		internal __dalvinexCommandBarDock_SinkHelper()
		{
			this.m_dwCookie = 0;
		}
	}

	internal sealed partial class __dalvinexCommandBarDock_EventProvider : __dalvinexCommandBarDock_Event, IDisposable
	{
		/// <summary>
		/// The container is fixed by the constructor, while the connection point and helper list
		/// stay null until Init runs.
		/// </summary>
		private UCOMIConnectionPointContainer m_ConnectionPointContainer;
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private UCOMIConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			UCOMIConnectionPoint tempConnectionPoint = null;
			// Looks up the connection point for this event interface id; Init sets the connection
			// point and creates an empty helper list, so the two become non-null together.
			Guid tempGUID = new Guid("{10279B07-D929-4753-BC48-89544F5EF13A}");
			this.m_ConnectionPointContainer.FindConnectionPoint(ref tempGUID, out tempConnectionPoint);
			this.m_ConnectionPoint = tempConnectionPoint;
			this.m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// The cast throws InvalidCastException if sender does not implement
		/// UCOMIConnectionPointContainer; no COM call is made here, so construction itself never
		/// touches the connection point.
		/// </summary>
		public __dalvinexCommandBarDock_EventProvider(object sender)
		{
			this.m_ConnectionPointContainer = (UCOMIConnectionPointContainer) sender;
		}

		/// <summary>
		/// After Cleanup runs, suppressing finalization keeps the runtime from finalizing an object
		/// that has already been disposed.
		/// </summary>
		public void Dispose()
		{
			this.Cleanup();
			GC.SuppressFinalize(this);
		}
	}

	/// <summary>
	/// Implements the command bar dispatch interface, so the COM source can call it directly. A
	/// provider creates one helper per added handler and fills in exactly one delegate. Every
	/// method checks its own delegate for null, so calls for the other events reach this helper and
	/// do nothing.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class __dalvinexCommandBar_SinkHelper : __dalvinexCommandBar
	{
		/// <summary>
		/// One slot per event; a provider sets only the slot matching the handler it was given, and
		/// the rest stay null.
		/// </summary>
		public __dalvinexCommandBar_RightClickEventHandler m_RightClickDelegate;
		public __dalvinexCommandBar_ResizeEventHandler m_ResizeDelegate;
		public __dalvinexCommandBar_RequestNewInstanceEventHandler m_RequestNewInstanceDelegate;
		public __dalvinexCommandBar_AfterShowMenuEventHandler m_AfterShowMenuDelegate;
		public __dalvinexCommandBar_BeforeShowMenuEventHandler m_BeforeShowMenuDelegate;
		public __dalvinexCommandBar_ButtonClickEventHandler m_ButtonClickDelegate;
		public __dalvinexCommandBar_ButtonDropDownEventHandler m_ButtonDropDownDelegate;
		/// <summary>
		/// Cookie from Advise; the provider passes it to Unadvise when the matching handler is
		/// removed.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// btn is passed by reference, so if the handler replaces the button, that change flows
		/// back through the [In, Out] marshalling to the caller.
		/// </summary>
		public void RightClick(ref cButton btn, int x, int y)
		{
			if (m_RightClickDelegate != null)
			{
				m_RightClickDelegate(ref btn, x, y);
			}
			return;
		}

		public void Resize()
		{
			if (m_ResizeDelegate != null)
			{
				m_ResizeDelegate();
			}
			return;
		}

		/// <summary>
		/// ctl is an IDispatch reference passed by ref; whatever object the handler assigns is
		/// handed back to the COM caller.
		/// </summary>
		public void RequestNewInstance(ref object ctl)
		{
			if (m_RequestNewInstanceDelegate != null)
			{
				m_RequestNewInstanceDelegate(ref ctl);
			}
			return;
		}

		public void AfterShowMenu(ref cCommandBar Bar)
		{
			if (m_AfterShowMenuDelegate != null)
			{
				m_AfterShowMenuDelegate(ref Bar);
			}
			return;
		}

		public void BeforeShowMenu(ref cCommandBar Bar)
		{
			if (m_BeforeShowMenuDelegate != null)
			{
				m_BeforeShowMenuDelegate(ref Bar);
			}
			return;
		}

		public void ButtonClick(ref cButton btn)
		{
			if (m_ButtonClickDelegate != null)
			{
				m_ButtonClickDelegate(ref btn);
			}
			return;
		}

		/// <summary>
		/// The handler may change cancel, and because it is passed by reference, the value it
		/// leaves is what the COM caller sees after the call returns.
		/// </summary>
		public void ButtonDropDown(ref cButton btn, ref bool cancel)
		{
			if (m_ButtonDropDownDelegate != null)
			{
				m_ButtonDropDownDelegate(ref btn, ref cancel);
			}
			return;
		}

		/// <summary>
		/// Starts unadvised with no delegates; the provider stores the cookie right after Advise
		/// and then sets one delegate.
		/// </summary>
		internal __dalvinexCommandBar_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_RightClickDelegate = null;
			this.m_ResizeDelegate = null;
			this.m_RequestNewInstanceDelegate = null;
			this.m_AfterShowMenuDelegate = null;
			this.m_BeforeShowMenuDelegate = null;
			this.m_ButtonClickDelegate = null;
			this.m_ButtonDropDownDelegate = null;
		}
	}
	
	internal sealed partial class __dalvinexCommandBar_EventProvider : __dalvinexCommandBar_Event, IDisposable
	{
		/// <summary>
		/// Same layout as the dock provider: the container is set in the constructor, while the
		/// connection point and list are built lazily by Init and torn down together by the last
		/// removal.
		/// </summary>
		private UCOMIConnectionPointContainer m_ConnectionPointContainer;
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private UCOMIConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			UCOMIConnectionPoint tempConnectionPoint = null;
			// This id equals the Guid on the __dalvinexCommandBar interface declared below, so the
			// connection point calls sinks through that interface, which the sink helper
			// implements.
			Guid tempGUID = new Guid("{FC6335F3-96D6-41BC-9B5D-D4B0690F970B}");
			this.m_ConnectionPointContainer.FindConnectionPoint(ref tempGUID, out tempConnectionPoint);
			this.m_ConnectionPoint = tempConnectionPoint;
			this.m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// Subscribes by advising a new helper that carries only this handler. Adding the same
		/// handler twice advises two helpers with two cookies, so it is invoked twice per event and
		/// needs two removals.
		/// </summary>
		public void add_RightClick(__dalvinexCommandBar_RightClickEventHandler handler)
		{
			// Locking on the provider serializes every add and remove, so Init, the list and the
			// connection point are never changed by two threads at once.
			lock (this)
			{
				// Null both on first use and after the last handler was removed, so the lookup is
				// repeated in both cases.
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__dalvinexCommandBar_SinkHelper msh = new __dalvinexCommandBar_SinkHelper();
				int pdwCookie = 0;
				// Advise happens before the helper is listed; if it throws, the helper never
				// enters the list, and no cookie is left behind to unadvise.
				this.m_ConnectionPoint.Advise(msh, out pdwCookie);
				msh.m_dwCookie = pdwCookie;
				msh.m_RightClickDelegate = handler;
				this.m_aEventSinkHelpers.Add(msh);
			}
        }

		/// <summary>
		/// Finds the first helper whose RightClick delegate equals handler. Delegate equality
		/// compares target and method, so a fresh delegate built over the same method and object
		/// still matches.
		/// </summary>
		public void remove_RightClick(__dalvinexCommandBar_RightClickEventHandler handler)
		{
			lock (this)
			{
				// A null list means nothing is subscribed (never initialised, or released by the
				// last removal), so there is nothing to unadvise.
				if (this.m_aEventSinkHelpers == null)
				{
					return;
				}
				// count is read before RemoveAt, so it is the number of helpers that existed
				// before this removal.
				int count = this.m_aEventSinkHelpers.Count;
				for (int helperIndex = 0; helperIndex < count; helperIndex++)
				{
					__dalvinexCommandBar_SinkHelper eventSinkHelper = (__dalvinexCommandBar_SinkHelper) this.m_aEventSinkHelpers[helperIndex];
					if ((eventSinkHelper.m_RightClickDelegate != null) && eventSinkHelper.m_RightClickDelegate.Equals(handler))
					{
						// The helper leaves the list before Unadvise is called. If Unadvise
						// throws, the list no longer holds it, even though the source may still
						// hold the sink.
						this.m_aEventSinkHelpers.RemoveAt(helperIndex);
						this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
						// Example: with two helpers, count is 2, so one remains and the connection
						// stays. With one helper, count is 1, so the connection point is released
						// and both fields are nulled, and the next add runs Init again.
						if (count <= 1)
						{
							Marshal.ReleaseComObject(this.m_ConnectionPoint);
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
						// Stops after the first match, so only one subscription goes per call, and
						// the loop never reads indexes shifted by RemoveAt.
						break;
					}
				}
			}
        }

		/// <summary>
		/// Same subscription steps as add_RightClick, storing the handler in the helper's Resize
		/// slot.
		/// </summary>
		public void add_Resize(__dalvinexCommandBar_ResizeEventHandler handler)
		{
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__dalvinexCommandBar_SinkHelper msh = new __dalvinexCommandBar_SinkHelper();
				int pdwCookie = 0;
				this.m_ConnectionPoint.Advise(msh, out pdwCookie);
				msh.m_dwCookie = pdwCookie;
				msh.m_ResizeDelegate = handler;
				this.m_aEventSinkHelpers.Add(msh);
			}
        }

		/// <summary>
		/// Same removal steps as remove_RightClick, matching on each helper's Resize delegate.
		/// </summary>
		public void remove_Resize(__dalvinexCommandBar_ResizeEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers == null)
				{
					return;
				}
				int count = this.m_aEventSinkHelpers.Count;
				for (int helperIndex = 0; helperIndex < count; helperIndex++)
				{
					__dalvinexCommandBar_SinkHelper eventSinkHelper = (__dalvinexCommandBar_SinkHelper) this.m_aEventSinkHelpers[helperIndex];
					if ((eventSinkHelper.m_ResizeDelegate != null) && eventSinkHelper.m_ResizeDelegate.Equals(handler))
					{
						this.m_aEventSinkHelpers.RemoveAt(helperIndex);
						this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
						if (count <= 1)
						{
							Marshal.ReleaseComObject(this.m_ConnectionPoint);
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		/// <summary>
		/// Same subscription steps, with the handler stored in the RequestNewInstance slot.
		/// </summary>
		public void add_RequestNewInstance(__dalvinexCommandBar_RequestNewInstanceEventHandler handler)
		{
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__dalvinexCommandBar_SinkHelper msh = new __dalvinexCommandBar_SinkHelper();
				int pdwCookie = 0;
				this.m_ConnectionPoint.Advise(msh, out pdwCookie);
				msh.m_dwCookie = pdwCookie;
				msh.m_RequestNewInstanceDelegate = handler;
				this.m_aEventSinkHelpers.Add(msh);
			}
        }

		/// <summary>
		/// Matches only helpers whose RequestNewInstance delegate equals handler; helpers made for
		/// other events have null there and are skipped.
		/// </summary>
		public void remove_RequestNewInstance(__dalvinexCommandBar_RequestNewInstanceEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers == null)
				{
					return;
				}
				int count = this.m_aEventSinkHelpers.Count;
				for (int helperIndex = 0; helperIndex < count; helperIndex++)
				{
					__dalvinexCommandBar_SinkHelper eventSinkHelper = (__dalvinexCommandBar_SinkHelper) this.m_aEventSinkHelpers[helperIndex];
					if ((eventSinkHelper.m_RequestNewInstanceDelegate != null) && eventSinkHelper.m_RequestNewInstanceDelegate.Equals(handler))
					{
						this.m_aEventSinkHelpers.RemoveAt(helperIndex);
						this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
						if (count <= 1)
						{
							Marshal.ReleaseComObject(this.m_ConnectionPoint);
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		/// <summary>
		/// Same subscription steps, with the handler stored in the AfterShowMenu slot.
		/// </summary>
		public void add_AfterShowMenu(__dalvinexCommandBar_AfterShowMenuEventHandler handler)
		{
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__dalvinexCommandBar_SinkHelper msh = new __dalvinexCommandBar_SinkHelper();
				int pdwCookie = 0;
				this.m_ConnectionPoint.Advise(msh, out pdwCookie);
				msh.m_dwCookie = pdwCookie;
				msh.m_AfterShowMenuDelegate = handler;
				this.m_aEventSinkHelpers.Add(msh);
			}
		}

		/// <summary>
		/// Same removal steps, matching on AfterShowMenu; removing the last helper of any kind
		/// releases the shared connection point.
		/// </summary>
		public void remove_AfterShowMenu(__dalvinexCommandBar_AfterShowMenuEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers == null)
				{
					return;
				}
				int count = this.m_aEventSinkHelpers.Count;
				for (int helperIndex = 0; helperIndex < count; helperIndex++)
				{
					__dalvinexCommandBar_SinkHelper eventSinkHelper = (__dalvinexCommandBar_SinkHelper) this.m_aEventSinkHelpers[helperIndex];
					if ((eventSinkHelper.m_AfterShowMenuDelegate != null) && eventSinkHelper.m_AfterShowMenuDelegate.Equals(handler))
					{
						this.m_aEventSinkHelpers.RemoveAt(helperIndex);
						this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
						if (count <= 1)
						{
							Marshal.ReleaseComObject(this.m_ConnectionPoint);
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		/// <summary>
		/// Same subscription steps, with the handler stored in the BeforeShowMenu slot.
		/// </summary>
		public void add_BeforeShowMenu(__dalvinexCommandBar_BeforeShowMenuEventHandler handler)
		{
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__dalvinexCommandBar_SinkHelper msh = new __dalvinexCommandBar_SinkHelper();
				int pdwCookie = 0;
				this.m_ConnectionPoint.Advise(msh, out pdwCookie);
				msh.m_dwCookie = pdwCookie;
				msh.m_BeforeShowMenuDelegate = handler;
				this.m_aEventSinkHelpers.Add(msh);
			}
		}

		/// <summary>
		/// Same removal steps, matching on BeforeShowMenu.
		/// </summary>
		public void remove_BeforeShowMenu(__dalvinexCommandBar_BeforeShowMenuEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers == null)
				{
					return;
				}
				int count = this.m_aEventSinkHelpers.Count;
				for (int helperIndex = 0; helperIndex < count; helperIndex++)
				{
					__dalvinexCommandBar_SinkHelper eventSinkHelper = (__dalvinexCommandBar_SinkHelper) this.m_aEventSinkHelpers[helperIndex];
					if ((eventSinkHelper.m_BeforeShowMenuDelegate != null) && eventSinkHelper.m_BeforeShowMenuDelegate.Equals(handler))
					{
						this.m_aEventSinkHelpers.RemoveAt(helperIndex);
						this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
						if (count <= 1)
						{
							Marshal.ReleaseComObject(this.m_ConnectionPoint);
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		/// <summary>
		/// Same subscription steps, with the handler stored in the ButtonClick slot.
		/// </summary>
		public void add_ButtonClick(__dalvinexCommandBar_ButtonClickEventHandler handler)
		{
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__dalvinexCommandBar_SinkHelper msh = new __dalvinexCommandBar_SinkHelper();
				int pdwCookie = 0;
				this.m_ConnectionPoint.Advise(msh, out pdwCookie);
				msh.m_dwCookie = pdwCookie;
				msh.m_ButtonClickDelegate = handler;
				this.m_aEventSinkHelpers.Add(msh);
			}
		}

		/// <summary>
		/// Same removal steps, matching on ButtonClick.
		/// </summary>
		public void remove_ButtonClick(__dalvinexCommandBar_ButtonClickEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers == null)
				{
					return;
				}
				int count = this.m_aEventSinkHelpers.Count;
				for (int helperIndex = 0; helperIndex < count; helperIndex++)
				{
					__dalvinexCommandBar_SinkHelper eventSinkHelper = (__dalvinexCommandBar_SinkHelper) this.m_aEventSinkHelpers[helperIndex];
					if ((eventSinkHelper.m_ButtonClickDelegate != null) && eventSinkHelper.m_ButtonClickDelegate.Equals(handler))
					{
						this.m_aEventSinkHelpers.RemoveAt(helperIndex);
						this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
						if (count <= 1)
						{
							Marshal.ReleaseComObject(this.m_ConnectionPoint);
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		/// <summary>
		/// Same subscription steps, with the handler stored in the ButtonDropDown slot.
		/// </summary>
		public void add_ButtonDropDown(__dalvinexCommandBar_ButtonDropDownEventHandler handler)
		{
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__dalvinexCommandBar_SinkHelper msh = new __dalvinexCommandBar_SinkHelper();
				int pdwCookie = 0;
				this.m_ConnectionPoint.Advise(msh, out pdwCookie);
				msh.m_dwCookie = pdwCookie;
				msh.m_ButtonDropDownDelegate = handler;
				this.m_aEventSinkHelpers.Add(msh);
			}
		}

		/// <summary>
		/// Same removal steps, matching on ButtonDropDown.
		/// </summary>
		public void remove_ButtonDropDown(__dalvinexCommandBar_ButtonDropDownEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers == null)
				{
					return;
				}
				int count = this.m_aEventSinkHelpers.Count;
				for (int helperIndex = 0; helperIndex < count; helperIndex++)
				{
					__dalvinexCommandBar_SinkHelper eventSinkHelper = (__dalvinexCommandBar_SinkHelper) this.m_aEventSinkHelpers[helperIndex];
					if ((eventSinkHelper.m_ButtonDropDownDelegate != null) && eventSinkHelper.m_ButtonDropDownDelegate.Equals(handler))
					{
						this.m_aEventSinkHelpers.RemoveAt(helperIndex);
						this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
						if (count <= 1)
						{
							Marshal.ReleaseComObject(this.m_ConnectionPoint);
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		/// <summary>
		/// Only stores the container; the connection point is looked up when the first handler is
		/// added.
		/// </summary>
		public __dalvinexCommandBar_EventProvider(object sender)
		{
			this.m_ConnectionPointContainer = (UCOMIConnectionPointContainer) sender;
		}

		/// <summary>
		/// Cleanup runs first; finalization is then suppressed for this provider.
		/// </summary>
		public void Dispose()
		{
			this.Cleanup();
			GC.SuppressFinalize(this);
		}
	}

	
	/// <summary>
	/// Button kinds, with values 0 to 6 as exposed to COM.
	/// </summary>
	[Guid("75C9A072-55B7-4209-B808-A20659286E2D")]
	public enum EButtonStyle
	{
		eNormal = 0,
		eSeparator = 1,
		eSplit = 2,
		ePanel = 3,
		eCheck = 4,
		eRadio = 5,
		eRadioNullable = 6,
	}
	
	
	/// <summary>
	/// Where a button's text sits relative to its image: 0 for beside it, 1 for below it.
	/// </summary>
	[Guid("74E91D44-3829-4F7D-BA92-3FB65945925A")]
	public enum ECommandBarButtonTextPosition
	{
		eButtonTextSide = 0,
		eButtonTextBottom = 1,
	}
	
	/// <summary>
	/// Which edge the command bar is placed on, with values 0 to 3.
	/// </summary>
	[Guid("8455FD91-6D66-4CC9-8892-8A7A0D7DEC5F")]
	public enum ECommandBarOrientation
	{
		eTop = 0,
		eLeft = 1,
		eRight = 2,
		eBottom = 3,
	}
	
	/// <summary>
	/// Indexes of the custom colours. The entries with leading underscores, 0 and 31, bound the
	/// range, and the usable colours are the values 1 through 30 between them.
	/// </summary>
	[Guid("ACFB3B85-2518-47E9-9759-B516B94C4414")]
	public enum ECustomColors
	{
		/// <summary>
		/// Lower bound only; it names no colour of its own.
		/// </summary>
		_eccCustomColorFirst = 0,
		eccButtonTextColor = 1,
		eccButtonTextHotColor = 2,
		eccButtonTextDisabledColor = 3,
		eccButtonBackgroundColorStart = 4,
		eccButtonBackgroundColorEnd = 5,
		eccButtonHotBackgroundColorStart = 6,
		eccButtonHotBackgroundColorEnd = 7,
		eccButtonCheckedBackgroundColorStart = 8,
		eccButtonCheckedBackgroundColorEnd = 9,
		eccButtonCheckedHotBackgroundColorStart = 10,
		eccButtonCheckedHotBackgroundColorEnd = 11,
		eccMenuShadowColor = 12,
		eccMenuBorderColor = 13,
		eccMenuTextColor = 14,
		eccMenuTextHotColor = 15,
		eccMenuTextDisabledColor = 16,
		eccMenuBackgroundColorStart = 17,
		eccMenuBackgroundColorEnd = 18,
		eccMenuHotBackgroundColorStart = 19,
		eccMenuHotBackgroundColorEnd = 20,
		eccMenuHotBorderColor = 21,
		eccMenuCheckedBackgroundColorStart = 22,
		eccMenuCheckedBackgroundColorEnd = 23,
		eccMenuCheckedHotBackgroundColorStart = 24,
		eccMenuCheckedHotBackgroundColorEnd = 25,
		eccIconDisabledColor = 26,
		eccLightColor = 27,
		eccDarkColor = 28,
		eccGradientColorStart = 29,
		eccGradientColorEnd = 30,
		/// <summary>
		/// Upper bound only, one past the last real colour.
		/// </summary>
		_eccCustomColorLast = 31,
	}
	
	/// <summary>
	/// Drawing style for the toolbar, with values 0 to 3.
	/// </summary>
	[Guid("1A9712CD-6703-46E9-8B02-2B825E16644B")]
	public enum EToolBarStyle
	{
		eOfficeXP = 0,
		eOffice2003 = 1,
		eMoney = 2,
		eComCtl32 = 3,
	}

	/// <summary>
	/// Dispatch event interface that the sink helper implements. Each method's DispId is the number
	/// the COM source uses to select it, so these must not be changed independently of the source.
	/// </summary>
	[ComImport, Guid("FC6335F3-96D6-41BC-9B5D-D4B0690F970B")]
	 [InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType((short) 0x1090)]
	public interface __dalvinexCommandBar
	{
		/// <summary>
		/// Both parameters are [In, Out], so a changed button or cancel flag is copied back to the
		/// caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
		void ButtonDropDown([In, Out, MarshalAs(UnmanagedType.Interface)] ref cButton btn, [In, Out] ref bool cancel);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
		void ButtonClick([In, Out, MarshalAs(UnmanagedType.Interface)] ref cButton btn);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
		void BeforeShowMenu([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar Bar);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
		void AfterShowMenu([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar Bar);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
		void RequestNewInstance([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object ctl);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
		void Resize();
		/// <summary>
		/// The button is passed by reference, while x and y are input only.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
		void RightClick([In, Out, MarshalAs(UnmanagedType.Interface)] ref cButton btn, [In] int x, [In] int y);
	}

	/// <summary>
	/// These delegates are hidden from COM; each mirrors the signature of one interface method, so
	/// the sink helper can forward arguments unchanged, including by-ref ones.
	/// </summary>
	[ComVisible(false)]
	public delegate void __dalvinexCommandBar_AfterShowMenuEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar Bar);

	[ComVisible(false)]
	public delegate void __dalvinexCommandBar_BeforeShowMenuEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar Bar);

	[ComVisible(false)]
	public delegate void __dalvinexCommandBar_ButtonClickEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref cButton btn);

	[ComVisible(false)]
	public delegate void __dalvinexCommandBar_ButtonDropDownEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref cButton btn, [In, Out] ref bool cancel);

	[ComVisible(false)]
	public delegate void __dalvinexCommandBar_RequestNewInstanceEventHandler([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object ctl);

	[ComVisible(false)]
	public delegate void __dalvinexCommandBar_ResizeEventHandler();

	[ComVisible(false)]
	public delegate void __dalvinexCommandBar_RightClickEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref cButton btn, [In] int x, [In] int y);

	/// <summary>
	/// COM interface of a button. Each get, let and set trio shares one DispId, forming the read,
	/// value-assign and reference-assign parts of a single property.
	/// </summary>
	[ComImport, TypeLibType((short) 0x10d0), Guid("53EFBCE3-44F5-4DBE-A81B-6F65A1754476")]
	public interface _cButton
	{
		/// <summary>
		/// Bar property: the command bar the button belongs to.
		/// </summary>
		[DispId(0x68030008), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
		[return: MarshalAs(UnmanagedType.Interface)]
		cCommandBar get_Bar();
		[MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030008), SpecialName]
		void let_Bar([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar p0);
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030008)]
		void set_Bar([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar p0);
		/// <summary>
		/// PanelControl property, passed as IDispatch.
		/// </summary>
		[DispId(0x68030000), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object get_PanelControl();
		[DispId(0x68030000), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
		void let_PanelControl([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object p0);
		[DispId(0x68030000), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
		void set_PanelControl([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object p0);
		/// <summary>
		/// Key has only a getter here, so it is read-only through this interface.
		/// </summary>
		[DispId(0x68030004)]
		string Key { [DispId(0x68030004), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
	}
}
