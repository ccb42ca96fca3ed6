/*
 * Declares the managed side of a COM component that is reached through dispatch interfaces.
 * GZipKitClass is the creatable class, _DGZipKit carries its properties and methods, and
 * _DGZipKitEvents is the outgoing interface whose one Progress callback passes a double and a
 * string by reference. Each member of GZipKitClass is an extern stub that the runtime routes to
 * the COM object by the DispId on it, so ids must match between the class and _DGZipKit. Managed
 * code subscribes through the Progress event of _DGZipKitEvents_Event, and the sink helper
 * implements the outgoing interface and forwards each callback to a stored delegate.
 */
namespace GZIPKITLib
{
  using System;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// Joins the method interface and the event interface into one type, and the CoClass attribute
  /// lets code write new GZipKit(), which the runtime turns into creation of GZipKitClass.
  /// </summary>
  [System.Runtime.InteropServices.ComImportAttribute()]
  [System.Runtime.InteropServices.CoClassAttribute(typeof(GZipKitClass))]
  [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(2)))]
  [System.Runtime.InteropServices.GuidAttribute("6BB57A43-A199-11D3-9833-000021C76EA2")]
  public interface GZipKit : _DGZipKit, _DGZipKitEvents_Event {
  }
}
namespace GZIPKITLib
{
  using System;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// Implements the outgoing interface in managed code; ClassInterfaceType.None exposes only
  /// _DGZipKitEvents to COM, and the hidden flag keeps the class out of type library browsers.
  /// </summary>
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [ClassInterface(ClassInterfaceType.None)]
  public sealed class _DGZipKitEvents_SinkHelper : _DGZipKitEvents
  {
    /// <summary>
    /// Target of each Progress callback; while it is null, callbacks from the component are
    /// dropped.
    /// </summary>
    public _DGZipKitEvents_ProgressEventHandler m_ProgressDelegate;
    /// <summary>
    /// Zeroed by the constructor; the sink's own methods never read it.
    /// </summary>
    public int m_dwCookie;
    /// <summary>
    /// Because b is passed by ref, any string the delegate assigns to it goes back to the component
    /// through the same BStr, so a handler that sets b to another name replaces the one the
    /// component sent.
    /// </summary>
    public void Progress (double a, ref string b)
    {
      // Checking for null first avoids a NullReferenceException when the component calls back
      // before a handler is assigned.
      if (this.m_ProgressDelegate != null)
      {
        this.m_ProgressDelegate(a, ref b);
      }
    }
    /// <summary>
    /// Internal, so only code in this assembly can create a sink; it starts with no delegate and a
    /// zero cookie.
    /// </summary>
    internal _DGZipKitEvents_SinkHelper()
    {
      this.m_dwCookie = 0;
      this.m_ProgressDelegate = null;
    }
  }
}
namespace GZIPKITLib
{
  using System;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// Each member is called by its DispId, so the ids, not the order of the declarations, tie these
  /// members to the COM object.
  /// </summary>
  [System.Runtime.InteropServices.ComImportAttribute()]
  [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(4112)))]
  [System.Runtime.InteropServices.InterfaceTypeAttribute(((System.Int16)(2)))]
  [System.Runtime.InteropServices.GuidAttribute("6BB57A44-A199-11D3-9833-000021C76EA2")]
  public interface _DGZipKit
  {
    [System.Runtime.InteropServices.DispIdAttribute(1)]
    string ZipFile { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(2)]
    string Comment { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(3)]
    short LevelCompress { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(4)]
    bool OverWrite { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(5)]
    short UnOption { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(6)]
    bool UnWithoutPath { get; set; }
    
    /// <summary>
    /// C# has no named property that takes an argument, so the indexed Files property appears as a
    /// getter and a setter method that share DispId 12; pIndex selects the entry.
    /// </summary>
    [System.Runtime.InteropServices.DispIdAttribute(12)]
    string get_Files(int pIndex);
    
    [System.Runtime.InteropServices.DispIdAttribute(12)]
    void set_Files(int pIndex, string param0);
    
    [System.Runtime.InteropServices.DispIdAttribute(7)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    void ClearFiles();
    
    [System.Runtime.InteropServices.DispIdAttribute(8)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    int CountFiles();
    
    [System.Runtime.InteropServices.DispIdAttribute(9)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    bool Zip();
    
    [System.Runtime.InteropServices.DispIdAttribute(10)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    void AddFiles([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pStr);
    
    [System.Runtime.InteropServices.DispIdAttribute(11)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    bool UnZip();
    
    /// <summary>
    /// Uses a reserved negative dispatch id rather than the 1 to 12 range of the other members.
    /// </summary>
    [System.Runtime.InteropServices.DispIdAttribute(-552)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    void AboutBox();
  }
}
namespace GZIPKITLib
{
  using System;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// Outgoing interface that the component calls; it is marked dispatchable, so its single callback
  /// is invoked by DispId 1.
  /// </summary>
  [ComImport()]
  [TypeLibType(((System.Int16)(4096)))]
  [Guid("6BB57A45-A199-11D3-9833-000021C76EA2")]

  [InterfaceType(((System.Int16)(2)))]
  public interface _DGZipKitEvents
  {
    
    /// <summary>
    /// pName is marshalled as a BStr in both directions because it is passed by ref.
    /// </summary>
    [DispId(1)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    void Progress(double pProg, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pName);
  }
}

namespace GZIPKITLib
{
  using System;
  using System.Runtime.InteropServices;
  
  /// <summary>
  /// Has the same signature as Progress on _DGZipKitEvents, so the sink can store a handler and
  /// invoke it with the arguments it receives; ComVisible false keeps the delegate from COM.
  /// </summary>
  [System.Runtime.InteropServices.ComVisibleAttribute(false)]
  public delegate void _DGZipKitEvents_ProgressEventHandler(double pProg, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pName);
}

namespace GZIPKITLib
{
  using System;
  using System.Runtime.InteropServices;
  
  /// <summary>
  /// The managed view of _DGZipKitEvents: handlers are added as .NET events, and the event provider
  /// advises the component's connection point for them.
  /// </summary>
  [System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(_DGZipKitEvents), typeof(_DGZipKitEvents_EventProvider))]
  [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(16)))]
  [System.Runtime.InteropServices.ComVisibleAttribute(false)]
  public interface _DGZipKitEvents_Event
  {
    /// <summary>
    /// Adding or removing a handler goes through the event provider named in the ComEventInterface
    /// attribute above.
    /// </summary>
    event _DGZipKitEvents_ProgressEventHandler Progress;
  }
}

namespace GZIPKITLib
{
  using System;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// The creatable COM class; ComSourceInterfaces names _DGZipKitEvents as its event source, and
  /// the two nul characters end the list as that attribute's string format requires.
  /// </summary>
  [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(34)))]
  [System.Runtime.InteropServices.GuidAttribute("6BB57A46-A199-11D3-9833-000021C76EA2")]
  [System.Runtime.InteropServices.ComImportAttribute()]
  [System.Runtime.InteropServices.ComSourceInterfacesAttribute("GZIPKITLib._DGZipKitEvents\0\0")]
  [System.Runtime.InteropServices.ClassInterfaceAttribute(((System.Int16)(0)))]
  public class GZipKitClass : _DGZipKit, GZipKit, _DGZipKitEvents_Event {
    /// <summary>
    /// Declared extern, so the runtime supplies add and remove and routes subscriptions through the
    /// event interface's provider.
    /// </summary>
    public virtual extern event _DGZipKitEvents_ProgressEventHandler Progress;
    
    /// <summary>
    /// Each member below is an extern stub that carries the same DispId as its _DGZipKit
    /// counterpart; changing an id here but not in the interface would send calls to a different
    /// member of the component.
    /// </summary>
    [System.Runtime.InteropServices.DispIdAttribute(1)]
    public virtual extern string ZipFile { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(2)]
    public virtual extern string Comment { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(3)]
    public virtual extern short LevelCompress { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(4)]
    public virtual extern bool OverWrite { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(5)]
    public virtual extern short UnOption { get; set; }
    
    [System.Runtime.InteropServices.DispIdAttribute(6)]
    public virtual extern bool UnWithoutPath { get; set; }
    
    /// <summary>
    /// The getter and setter pair mirrors the one on _DGZipKit; both use DispId 12, and pIndex
    /// selects the entry.
    /// </summary>
    [System.Runtime.InteropServices.DispIdAttribute(12)]
    public virtual extern string get_Files(int pIndex);
    
    [System.Runtime.InteropServices.DispIdAttribute(12)]
    public virtual extern void set_Files(int pIndex, string param0);
    
    [System.Runtime.InteropServices.DispIdAttribute(7)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void ClearFiles();
    
    [System.Runtime.InteropServices.DispIdAttribute(8)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern int CountFiles();
    
    /// <summary>
    /// Zip and UnZip return the component's bool result directly.
    /// </summary>
    [System.Runtime.InteropServices.DispIdAttribute(9)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern bool Zip();
    
    [System.Runtime.InteropServices.DispIdAttribute(10)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void AddFiles([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pStr);
    
    [System.Runtime.InteropServices.DispIdAttribute(11)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern bool UnZip();
    
    [System.Runtime.InteropServices.DispIdAttribute(-552)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void AboutBox();
  }
}
