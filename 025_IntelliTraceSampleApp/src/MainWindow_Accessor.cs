namespace IntelliTraceSampleApp {
    using Microsoft.VisualStudio.TestTools.UnitTesting;
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Markup;
    
    
    /// <summary>
    ///This type contains the CLR Proxy for type MainWindow
    ///</summary>
    [ShadowingAttribute("IntelliTraceSampleApp.MainWindow")]
    [SuppressMessageAttribute("Microsoft.Maintainability", "CA1506:AvoidExcessiveClassCoupling")]
    public class MainWindow_Accessor : BaseShadow, IComponentConnector {
        
        // The backing type for the static shadow
        protected static PrivateType m_privateType;
        
        // The static constructor
        static MainWindow_Accessor() {
            // The window type is found by name at run time; a rename in the app surfaces only when
            // a test touches this accessor.
            m_privateType = new PrivateType(
                "IntelliTraceSampleApp, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                "IntelliTraceSampleApp.MainWindow");
        }
        
        // The constructor to initialize the shadow
        public MainWindow_Accessor(PrivateObject a) : 
                base(a) {
        }
        
        // The constructor shadowing MainWindow's own: makes a new window to wrap
        public MainWindow_Accessor() : 
                this(new PrivateObject(m_privateType.ReferencedType, new object[0])) {
        }
        
        // The backing type for the static shadow
        public static PrivateType ShadowedType {
            get {
                return m_privateType;
            }
        }
        
        // The wrapper constructor for constructing from an instance object
        public static MainWindow_Accessor AttachShadow(object a) {
            return new MainWindow_Accessor(new PrivateObject(a, m_privateType));
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        /// __ENCAddToList
        ///</summary>
        [ShadowingAttribute("__ENCAddToList@1")]
        public static void __ENCAddToList(object value) {
            // A shadow argument is unwrapped to its Target before the call; null goes through as
            // null.
            object[] paramArray = new object[] {
                    value};
            
            // Instrument the argument if it is instrumentable
            if (value != null) {
                if (value is BaseShadow) {
                    paramArray[0] = ((BaseShadow)(value)).Target; // If the argument is a shadow, pass its target
                }
                else {
                    paramArray[0] = value;
                }
            }
            
            // Invoke the private method
            m_privateType.InvokeStatic("__ENCAddToList", new System.Type[] {
                        typeof(object)}, paramArray);
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        /// OpenFileButton_Click
        ///</summary>
        [ShadowingAttribute("OpenFileButton_Click@2")]
        public void OpenFileButton_Click(object sender, RoutedEventArgs e) {
            // Only the sender is unwrapped; the event args are passed as given, and a null args
            // value is still matched by the declared parameter types.
            object[] paramArray = new object[] {
                    sender,
                    e};
            
            // Instrument the argument if it is instrumentable
            if (sender != null) {
                if (sender is BaseShadow) {
                    paramArray[0] = ((BaseShadow)(sender)).Target; // If the argument is a shadow, pass its target
                }
                else {
                    paramArray[0] = sender;
                }
            }
            
            // Invoke the private method
            this.m_privateObject.Invoke("OpenFileButton_Click", new System.Type[] {
                        typeof(object),
                        typeof(RoutedEventArgs)}, paramArray);
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        /// OpenFile
        ///</summary>
        [ShadowingAttribute("OpenFile@0")]
        public string OpenFile() {
            // Runs the real private OpenFile on the wrapped window, so any dialog or file access
            // it does happens inside the test.
            return ((string)(this.m_privateObject.Invoke("OpenFile", new System.Type[0], new object[0])));
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the OpenFileButton variable.
        ///</summary>
        [ShadowingAttribute("OpenFileButton")]
        public virtual System.Windows.Controls.Button OpenFileButton {
            [ShadowingAttribute("get_OpenFileButton@0")]
            get {
                // The control is read through its generated property getter rather than the field,
                // so any logic in that getter runs too.
                return ((System.Windows.Controls.Button)(this.m_privateObject.Invoke("get_OpenFileButton", new System.Type[0], new object[0])));
            }
            [ShadowingAttribute("set_OpenFileButton@1")]
            set {
                // Assigning through the setter, unlike writing _OpenFileButton directly, lets any
                // event wiring in the setter run.
                this.m_privateObject.Invoke("set_OpenFileButton", new System.Type[] {
                            typeof(System.Windows.Controls.Button)}, new object[] {
                            value});
            }
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the FileTextBox variable.
        ///</summary>
        [ShadowingAttribute("FileTextBox")]
        public virtual System.Windows.Controls.TextBox FileTextBox {
            [ShadowingAttribute("get_FileTextBox@0")]
            get {
                // Read through the property getter, not the _FileTextBox field.
                return ((System.Windows.Controls.TextBox)(this.m_privateObject.Invoke("get_FileTextBox", new System.Type[0], new object[0])));
            }
            [ShadowingAttribute("set_FileTextBox@1")]
            set {
                // Goes through the setter so its side effects run; use _FileTextBox to change the
                // field without them.
                this.m_privateObject.Invoke("set_FileTextBox", new System.Type[] {
                            typeof(System.Windows.Controls.TextBox)}, new object[] {
                            value});
            }
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        /// InitializeComponent
        ///</summary>
        [ShadowingAttribute("InitializeComponent@0")]
        public void InitializeComponent() {
            this.m_privateObject.Invoke("InitializeComponent", new System.Type[0], new object[0]);
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        /// System_Windows_Markup_IComponentConnector_Connect
        ///</summary>
        [ShadowingAttribute("System_Windows_Markup_IComponentConnector_Connect@2")]
        public void Connect(int connectionId, object target) {
            // Only the target is unwrapped; connectionId is an int and is passed as given.
            object[] paramArray = new object[] {
                    connectionId,
                    target};
            
            // Instrument the argument if it is instrumentable
            if (target != null) {
                if (target is BaseShadow) {
                    paramArray[1] = ((BaseShadow)(target)).Target; // If the argument is a shadow, pass its target
                }
                else {
                    paramArray[1] = target;
                }
            }
            
            // Invoke the private method
            this.m_privateObject.Invoke("System_Windows_Markup_IComponentConnector_Connect", new System.Type[] {
                        typeof(int),
                        typeof(object)}, paramArray);
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the _OpenFileButton variable.
        ///</summary>
        [ShadowingAttribute("_OpenFileButton")]
        public global::System.Windows.Controls.Button _OpenFileButton {
            get {
                // Reads the field directly, skipping any property logic; returns null before the
                // window's content is loaded.
                return ((global::System.Windows.Controls.Button)(this.m_privateObject.GetField("_OpenFileButton")));
            }
            set {
                // Writing the field directly bypasses the property setter, so handlers attached
                // there are not moved to the new button.
                this.m_privateObject.SetField("_OpenFileButton", value);
            }
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the _FileTextBox variable.
        ///</summary>
        [ShadowingAttribute("_FileTextBox")]
        public global::System.Windows.Controls.TextBox _FileTextBox {
            get {
                return ((global::System.Windows.Controls.TextBox)(this.m_privateObject.GetField("_FileTextBox")));
            }
            set {
                this.m_privateObject.SetField("_FileTextBox", value);
            }
        }
        
        /// <summary>
        ///This accessor allows private instance state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the _contentLoaded variable.
        ///</summary>
        [ShadowingAttribute("_contentLoaded")]
        public bool _contentLoaded {
            get {
                // The field is a bool, so the unboxing cast never meets null here.
                return ((bool)(this.m_privateObject.GetField("_contentLoaded")));
            }
            set {
                // Setting this changes whether the window treats its content as already loaded,
                // which can affect a later InitializeComponent call.
                this.m_privateObject.SetField("_contentLoaded", value);
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        /// __ENCList
        ///</summary>
        [ShadowingAttribute("__ENCList")]
        public static global::System.Collections.Generic.List<System.WeakReference> __ENCList {
            get {
                // Get the underpinning static field as type Object
                object staticAsObj = m_privateType.GetStaticField("__ENCList");
                
                // Upcast the object if necessary
                Type typeStaticAsObj = typeof(System.Collections.Generic.List<System.WeakReference>);
                // A List type is never a BaseShadow, so this branch is skipped and the raw list is
                // returned.
                if (typeStaticAsObj.IsSubclassOf(typeof(BaseShadow))) {
                    System.Reflection.MethodInfo attachShadow = typeStaticAsObj.GetMethod("AttachShadow");
                    staticAsObj = attachShadow.Invoke(null, new object[] {
                                staticAsObj});
                }
                
                // return the data
                return ((global::System.Collections.Generic.List<System.WeakReference>)(staticAsObj));
            }
            // Replaces the static list shared by all instances for the rest of the test run.
            set {
                // Set the private static field
                m_privateType.SetStaticField("__ENCList", value);
            }
        }
    }
}
