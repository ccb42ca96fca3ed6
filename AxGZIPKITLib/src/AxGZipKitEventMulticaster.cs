/*
 * Receives Progress calls through the _DGZipKitEvents interface and passes each one to the owning
 * AxGZipKit by calling its RaiseOnProgress. The by-ref name makes a round trip through the event
 * object, so the caller sees the name that the object holds after raising.
 */
namespace AxGZIPKITLib {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <include file='doc\AxGZipKitEventMulticaster.uex' path='docs/doc[@for="AxGZipKitEventMulticaster"]/*' />
    /// <internalonly/>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxGZipKitEventMulticaster : GZIPKITLib._DGZipKitEvents {
        
        // Private instance variables
        private AxGZipKit parent;
        
        /// <include file='doc\AxGZipKitEventMulticaster.uex' path='docs/doc[@for="AxGZipKitEventMulticaster.AxGZipKitEventMulticaster"]/*' />
        /// <internalonly/>
        public AxGZipKitEventMulticaster(AxGZipKit parent) {
            // Every forwarded event is raised on this parent, with the parent as sender.
            this.parent = parent;
        }
        
        /// <include file='doc\AxGZipKitEventMulticaster.uex' path='docs/doc[@for="AxGZipKitEventMulticaster.Progress"]/*' />
        /// <internalonly/>
        public virtual void Progress(double pProg, ref string pName) {
            _DGZipKitEvents_ProgressEvent e = new _DGZipKitEvents_ProgressEvent(pProg, pName);
            parent.RaiseOnProgress(parent, e);
            // Copying e.pName back after raising lets a changed name reach the caller.
            pName = e.pName;
        }
    }
}
