// Stand-in for System.Windows.Forms.AxHost, whose CreateHandle throws NotSupportedException under
// Mono: a plain Control that, once its handle exists, creates the replacement component of its CLSID
// (the class of this assembly with that Guid) and hands it to the wrapper as its ocx.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace GZipKit
{
    public class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private object instance;

        protected delegate void AboutBoxDelegate();

        /// <summary>
        /// Names the CLSID of the component a wrapper hosts; the wrapper's constructor passes it on too.
        /// </summary>
        [AttributeUsage(AttributeTargets.Class)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid) { }
        }

        public AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        /// <summary>
        /// Kept as the designer sets it; the replacement has no saved state to load.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>
        /// The about box is only offered by the designer, which does not run here.
        /// </summary>
        protected void SetAboutBoxDelegate(AboutBoxDelegate d) { }

        public object GetOcx()
        {
            return instance;
        }

        protected virtual void AttachInterfaces() { }
        protected virtual void CreateSink() { }
        protected virtual void DetachSink() { }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (instance != null)
                return;
            instance = Activator.CreateInstance(Array.Find(typeof(AxHost).Assembly.GetTypes(), t => t.GUID == clsid));
            AttachInterfaces();
            CreateSink();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && instance != null)
                DetachSink();
            base.Dispose(disposing);
        }

        /// <summary>
        /// Connects a sink of _DGZipKitEvents to the component's Progress event until Disconnect.
        /// </summary>
        public class ConnectionPointCookie
        {
            private readonly GZIPKITLib._DGZipKitEvents_Event source;
            private readonly GZIPKITLib._DGZipKitEvents sink;

            public ConnectionPointCookie(object source, object sink, Type events)
            {
                this.source = (GZIPKITLib._DGZipKitEvents_Event)source;
                this.sink = (GZIPKITLib._DGZipKitEvents)sink;
                this.source.Progress += this.sink.Progress;
            }

            public void Disconnect()
            {
                source.Progress -= sink.Progress;
            }
        }
    }
}
