/*
 * Wraps an ActiveX user control, identified by the CLSID passed to the base constructor, so it can
 * be hosted as a Windows Forms control. AttachInterfaces casts the object from GetOcx to the typed
 * _UserControl1 interface and keeps it in ocx. Each public getter, setter and action checks that
 * ocx is set and then forwards the call unchanged. CreateSink connects a multicaster to the
 * control's __UserControl1 event interface through a connection point cookie, and DetachSink
 * disconnects it. The multicaster gets this wrapper, whose internal Raise methods invoke the
 * handlers added through the two public events.
 */
namespace AxProjet1 {
    
    
    /// <summary>
    /// Sets MouseInEvent as the event a designer selects by default for this control.
    /// </summary>
    [System.ComponentModel.DefaultEvent("MouseInEvent")]
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{01581d8d-ee61-42e1-b58c-01abb08689d8}")]
    public class AxUserControl1 : Stubs.AxHost {
        
        /// <summary>
        /// Stays null until AttachInterfaces succeeds; while it is null, every forwarding method
        /// throws InvalidActiveXStateException instead of calling through.
        /// </summary>
        private Projet1._UserControl1 ocx;
        
        private AxUserControl1EventMulticaster eventMulticaster;
        
        /// <summary>
        /// Stays null if CreateSink failed; DetachSink's Disconnect then throws
        /// NullReferenceException, which its catch swallows.
        /// </summary>
        private Stubs.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Backing delegate for MouseInEvent; the event accessors combine handlers into it and
        /// remove them from it.
        /// </summary>
        private System.EventHandler onMouseInEvent;
        
        private System.EventHandler onPictureClickEvent;
        
        public AxUserControl1() : 
                base("01581d8d-ee61-42e1-b58c-01abb08689d8") {
        }
        
        /// <summary>
        /// OnMouseInEvent Event Delegate
        /// </summary>
        public event System.EventHandler MouseInEvent {
            // Synchronized locks on this instance, so concurrent adds and removes on one control
            // do not lose handlers.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.onMouseInEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.onMouseInEvent -= value;
            }
        }
        
        /// <summary>
        /// OnPictureClick Event Delegate
        /// </summary>
        public event System.EventHandler PictureClick {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.onPictureClickEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.onPictureClickEvent -= value;
            }
        }
        
        /// <summary>
        /// The short returned by the COM interface is passed back as is, with no conversion or
        /// range check.
        /// </summary>
        public virtual short get_PictureWidth() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_PictureWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_PictureWidth();
        }
        
        public virtual short get_PictureHeight() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_PictureHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_PictureHeight();
        }
        
        public virtual short get_ShapeWidth() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ShapeWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ShapeWidth();
        }
        
        public virtual short get_ShapeHeight() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ShapeHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ShapeHeight();
        }
        
        public virtual short get_TitleLeft() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_TitleLeft", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_TitleLeft();
        }
        
        public virtual string get_Title() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Title", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Title();
        }
        
        public virtual string get_Picture() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Picture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Picture();
        }

        /// <summary>
        /// p0 is passed by reference, so any change the control makes to the string is seen by the
        /// caller after the call.
        /// </summary>
        public virtual void set_Title(ref string p0) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_Title", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_Title(ref p0);
        }
        
        public virtual void set_Picture(ref string p0) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_Picture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_Picture(ref p0);
        }
        
        public virtual void MouseIn() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseIn", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MouseIn();
        }
        
        public virtual void ColoreIt() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ColoreIt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ColoreIt();
        }
        
        public virtual void UnColorIt() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnColorIt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.UnColorIt();
        }

        
        /// <summary>
        /// Any failure is swallowed, which leaves no sink connected; the control's events then
        /// never reach the handlers on this wrapper, and no error is reported.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxUserControl1EventMulticaster(this);
                // The cookie links the multicaster to the control's __UserControl1 event
                // interface, and DetachSink later uses it to disconnect.
                this.cookie = new Stubs.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(Projet1.__UserControl1));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Disconnecting stops the control from calling the multicaster once the sink is detached.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// A failed cast is swallowed and leaves ocx null, so the next forwarded call throws
        /// InvalidActiveXStateException instead of failing here.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((Projet1._UserControl1)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// The delegate is null when no handler is registered, so the check avoids a
        /// NullReferenceException. Handlers receive the sender and args passed in, not this
        /// wrapper.
        /// </summary>
        internal void RaiseOnMouseInEvent(object sender, System.EventArgs e) {
            if ((this.onMouseInEvent != null)) {
                this.onMouseInEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Works like RaiseOnMouseInEvent, but uses the handler list for PictureClick.
        /// </summary>
        internal void RaiseOnPictureClick(object sender, System.EventArgs e) {
            if ((this.onPictureClickEvent != null)) {
                this.onPictureClickEvent(sender, e);
            }
        }
    }
}
