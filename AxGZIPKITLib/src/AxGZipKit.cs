/*
 * Wraps a COM control, reached through the _DGZipKit interface, as a Windows Forms component.
 * Properties and methods are forwarded to that interface once AttachInterfaces has stored it in
 * ocx. CreateSink connects an event sink to the same object, and DetachSink disconnects it. The
 * control's progress notifications surface as the Progress event, whose data travels in
 * _DGZipKitEvents_ProgressEvent.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.ComponentModel;
using AxHost = GZipKit.AxHost;
namespace AxGZIPKITLib
{
	/// <summary>
	/// DefaultEvent makes Progress the event the Windows Forms designer picks first for this
	/// component. The CLSID given here is the same one that the constructor passes to the base
	/// class.
	/// </summary>
	[DefaultEvent("Progress")]
	[AxHost.ClsidAttribute("{6bb57a46-a199-11d3-9833-000021c76ea2}"), DesignTimeVisible(true)]
    public class AxGZipKit : AxHost
	{
		
		/// <summary>
		/// Stays null until AttachInterfaces casts the base's GetOcx result. While it is null,
		/// every property and method below throws InvalidActiveXStateException rather than a
		/// NullReferenceException.
		/// </summary>
		private GZIPKITLib._DGZipKit ocx ;
		
		/// <summary>
		/// Receives the control's events for this wrapper. It is built in CreateSink with this
		/// instance.
		/// </summary>
		private AxGZipKitEventMulticaster eventMulticaster;
		
		/// <summary>
		/// Holds the connection made in CreateSink. DetachSink needs it to disconnect.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
		
		/// <summary>
		/// The base receives the CLSID without braces. The About box delegate is registered here,
		/// but AboutBox itself still throws until ocx is set.
		/// </summary>
		public AxGZipKit():base("6bb57a46-a199-11d3-9833-000021c76ea2")
		{
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}
		
		#region Properties
		/// <summary>
		/// Each property follows the same guard-then-forward pattern, and the exception reports the
		/// member name and whether it was a get or a set. Hidden keeps the designer from writing
		/// these values into generated code, so they must be set at run time.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1)]
		public virtual System.String ZipFile
		{
			get
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZipFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ZipFile;
			}
			set
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZipFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ZipFile = value;
			}
		}
		
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(2)]
		public virtual System.String Comment
		{
			get
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Comment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Comment;
			}
			set
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Comment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Comment = value;
			}
		}
		
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(3)]
		public virtual short LevelCompress
		{
			get
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LevelCompress", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LevelCompress;
			}
			set
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LevelCompress", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.LevelCompress = value;
			}
		}
		
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(4)]
		public virtual bool OverWrite
		{
			get
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OverWrite", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.OverWrite;
			}
			set
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OverWrite", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.OverWrite = value;
			}
		}
		
		[DispId(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short UnOption
		{
			get
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnOption", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.UnOption;
			}
			set
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnOption", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.UnOption = value;
			}
		}
		
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(6)]
		public virtual bool UnWithoutPath
		{
			get
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnWithoutPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.UnWithoutPath;
			}
			set
			{
				if (ocx == null)
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnWithoutPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.UnWithoutPath = value;
			}
		}
		#endregion Properties
		
		#region Events
		public event _DGZipKitEvents_ProgressEventHandler Progress;
		/// <summary>
		/// Being internal, only code in this assembly can raise Progress. When no handler is
		/// subscribed, the notification is dropped.
		/// </summary>
		internal void RaiseOnProgress(object sender, _DGZipKitEvents_ProgressEvent e)
		{
			if (Progress != null)
			{
				Progress(sender, e);
			}
		}
		#endregion Events
		
		#region Methods
		
		/// <summary>
		/// The methods below follow the same guard as the properties, reported as MethodInvoke.
		/// Each returns the control's own result unchanged.
		/// </summary>
		public virtual void ClearFiles()
		{
			if (ocx == null)
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearFiles", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.ClearFiles();
		}
		
		public virtual int CountFiles()
		{
			if (ocx == null)
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CountFiles", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			int returnValue = ocx.CountFiles();
			return returnValue;
		}
		
		/// <summary>
		/// The indexed Files property is exposed as a get/set pair of methods. pIndex is passed
		/// straight to the control without any range check here.
		/// </summary>
		public virtual string get_Files(int pIndex)
		{
			if (ocx == null)
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Files", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			string returnValue = ocx.get_Files(pIndex);
			return returnValue;
		}
		
		public virtual void set_Files(int pIndex, string param0)
		{
			if (ocx == null)
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_Files", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.set_Files(pIndex, param0);
		}
		
		/// <summary>
		/// The boolean comes directly from the control, and this wrapper adds no meaning to it.
		/// </summary>
		public virtual bool Zip()
		{
			if (ocx == null)
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Zip", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			bool returnValue = ocx.Zip();
			return returnValue;
		}
		
		/// <summary>
		/// The cast to System.String has no effect, since pStr is already a string.
		/// </summary>
		public virtual void AddFiles(System.String pStr)
		{
			if (ocx == null)
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddFiles", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AddFiles((System.String) pStr);
		}
		
		public virtual bool UnZip()
		{
			if (ocx == null)
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnZip", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			bool returnValue = ocx.UnZip();
			return returnValue;
		}
		
		public virtual void AboutBox()
		{
			if (ocx == null)
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}
		#endregion Methods
		
		#region AxHost housekeeping
		/// <summary>
		/// Uses ocx, so the sink can only connect after AttachInterfaces has stored the interface.
		/// Any exception is swallowed, which leaves the wrapper working but without events, and
		/// cookie may stay null.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster = new AxGZipKitEventMulticaster(this);
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(GZIPKITLib._DGZipKitEvents));
			}
			catch (Exception)
			{
			}
			
		}
		/// <summary>
		/// If CreateSink never produced a cookie, the resulting NullReferenceException is caught
		/// here, so detaching is harmless in that case.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch (Exception)
			{
			}
			
		}
		/// <summary>
		/// A failed cast is swallowed, which leaves ocx null. Later calls then throw
		/// InvalidActiveXStateException instead of failing at this point.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx = (GZIPKITLib._DGZipKit) GetOcx();
			}
			catch (Exception)
			{
			}
			
		}
		#endregion AxHost housekeeping
	}
	#region Event argument classes

	/// <summary>
	/// Carries one Progress notification. The constructor copies pProg and pName into public fields
	/// that handlers read directly.
	/// </summary>
	public class _DGZipKitEvents_ProgressEvent
	{
		public double pProg;
		public string pName;
	
		public _DGZipKitEvents_ProgressEvent(double pProg, string pName) 
		{
			this.pProg = pProg;
			this.pName = pName;
		}
	}
	#endregion

	/// <summary>
	/// The event handler signature for Progress; handlers receive the raising object and the
	/// notification's data.
	/// </summary>
	public delegate void _DGZipKitEvents_ProgressEventHandler(object sender, _DGZipKitEvents_ProgressEvent e);
}
