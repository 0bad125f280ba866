namespace IntelliTraceSampleApp.My {
    using Microsoft.VisualStudio.TestTools.UnitTesting;
    using Microsoft.VisualBasic.ApplicationServices;
    using Microsoft.VisualBasic.Devices;
    using Microsoft.VisualBasic.Logging;
    using System;
    
    
    /// <summary>
    ///This type contains the CLR Proxy for type MyWpfExtension
    ///</summary>
    [ShadowingAttribute("IntelliTraceSampleApp.My.MyWpfExtension")]
    public class MyWpfExtension_Accessor : BaseShadow {
        
        // The backing type for the static shadow
        protected static PrivateType m_privateType;
        
        // The static constructor
        static MyWpfExtension_Accessor() {
            // The extension type is located by name at run time; a rename breaks this only when a
            // test touches it.
            m_privateType = new PrivateType(
                "IntelliTraceSampleApp, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                "IntelliTraceSampleApp.My.MyWpfExtension");
        }
        
        // The constructor to initialize the shadow
        public MyWpfExtension_Accessor(PrivateObject a) : 
                base(a) {
        }
        
        // The backing type for the static shadow
        public static PrivateType ShadowedType {
            get {
                return m_privateType;
            }
        }
        
        // The wrapper constructor for constructing from an instance object
        public static MyWpfExtension_Accessor AttachShadow(object a) {
            return new MyWpfExtension_Accessor(new PrivateObject(a, m_privateType));
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        /// Application
        ///</summary>
        [ShadowingAttribute("Application")]
        public static global::IntelliTraceSampleApp.Application Application {
            [ShadowingAttribute("get_Application@0")]
            get {
                // Each of these static getters calls the real private property, so any lazy
                // creation it does happens on first use in the test.
                return ((global::IntelliTraceSampleApp.Application)(m_privateType.InvokeStatic("get_Application", new System.Type[0], new object[0])));
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        /// Computer
        ///</summary>
        [ShadowingAttribute("Computer")]
        public static global::Microsoft.VisualBasic.Devices.Computer Computer {
            [ShadowingAttribute("get_Computer@0")]
            get {
                return ((global::Microsoft.VisualBasic.Devices.Computer)(m_privateType.InvokeStatic("get_Computer", new System.Type[0], new object[0])));
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        /// User
        ///</summary>
        [ShadowingAttribute("User")]
        public static global::Microsoft.VisualBasic.ApplicationServices.User User {
            [ShadowingAttribute("get_User@0")]
            get {
                return ((global::Microsoft.VisualBasic.ApplicationServices.User)(m_privateType.InvokeStatic("get_User", new System.Type[0], new object[0])));
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        /// Log
        ///</summary>
        [ShadowingAttribute("Log")]
        public static global::Microsoft.VisualBasic.Logging.Log Log {
            [ShadowingAttribute("get_Log@0")]
            get {
                return ((global::Microsoft.VisualBasic.Logging.Log)(m_privateType.InvokeStatic("get_Log", new System.Type[0], new object[0])));
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        /// Windows
        ///</summary>
        [ShadowingAttribute("Windows")]
        public static MyWindows Windows {
            [ShadowingAttribute("get_Windows@0")]
            get {
                // The raw result is wrapped only when it is not null, so a null Windows object
                // comes back as null instead of a shadow around nothing.
                object result = m_privateType.InvokeStatic("get_Windows", new System.Type[0], new object[0]);
                return ((result == null) 
                                ? null 
                                : MyWindows.AttachShadow(result));
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the s_Computer variable.
        ///</summary>
        [ShadowingAttribute("s_Computer")]
        public static MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.Devices.Computer> s_Computer {
            get {
                // Get the underpinning static field as type Object
                object staticAsObj = m_privateType.GetStaticField("s_Computer");
                
                // Upcast the object if necessary
                Type typeStaticAsObj = typeof(MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.Devices.Computer>);
                // The provider's shadow type is a BaseShadow, so the raw provider is wrapped in it.
                if (typeStaticAsObj.IsSubclassOf(typeof(BaseShadow))) {
                    System.Reflection.MethodInfo attachShadow = typeStaticAsObj.GetMethod("AttachShadow");
                    staticAsObj = attachShadow.Invoke(null, new object[] {
                                staticAsObj});
                }
                
                // return the data
                return ((MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.Devices.Computer>)(staticAsObj));
            }
            // A shadow is unwrapped to its Target before it is stored; null clears the field.
            set {
                // Set the private static field
                m_privateType.SetStaticField("s_Computer", ((value == null) 
                                ? null 
                                : value.Target));
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the s_User variable.
        ///</summary>
        [ShadowingAttribute("s_User")]
        public static MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User> s_User {
            get {
                // Get the underpinning static field as type Object
                object staticAsObj = m_privateType.GetStaticField("s_User");
                
                // Upcast the object if necessary
                Type typeStaticAsObj = typeof(MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User>);
                // Same as s_Computer: the raw provider is wrapped in its shadow type.
                if (typeStaticAsObj.IsSubclassOf(typeof(BaseShadow))) {
                    System.Reflection.MethodInfo attachShadow = typeStaticAsObj.GetMethod("AttachShadow");
                    staticAsObj = attachShadow.Invoke(null, new object[] {
                                staticAsObj});
                }
                
                // return the data
                return ((MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User>)(staticAsObj));
            }
            // Stores the shadow's Target, or null to clear the field.
            set {
                // Set the private static field
                m_privateType.SetStaticField("s_User", ((value == null) 
                                ? null 
                                : value.Target));
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the s_Windows variable.
        ///</summary>
        [ShadowingAttribute("s_Windows")]
        public static MyProject_Accessor.ThreadSafeObjectProvider<MyWindows> s_Windows {
            get {
                // Get the underpinning static field as type Object
                object staticAsObj = m_privateType.GetStaticField("s_Windows");
                
                // Upcast the object if necessary
                Type typeStaticAsObj = typeof(MyProject_Accessor.ThreadSafeObjectProvider<MyWindows>);
                // Same as s_Computer: the raw provider is wrapped in its shadow type.
                if (typeStaticAsObj.IsSubclassOf(typeof(BaseShadow))) {
                    System.Reflection.MethodInfo attachShadow = typeStaticAsObj.GetMethod("AttachShadow");
                    staticAsObj = attachShadow.Invoke(null, new object[] {
                                staticAsObj});
                }
                
                // return the data
                return ((MyProject_Accessor.ThreadSafeObjectProvider<MyWindows>)(staticAsObj));
            }
            // Stores the shadow's Target, or null to clear the field.
            set {
                // Set the private static field
                m_privateType.SetStaticField("s_Windows", ((value == null) 
                                ? null 
                                : value.Target));
            }
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        ///This private variable shadow property allows you to observe and change the state of the s_Log variable.
        ///</summary>
        [ShadowingAttribute("s_Log")]
        public static MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.Logging.Log> s_Log {
            get {
                // Get the underpinning static field as type Object
                object staticAsObj = m_privateType.GetStaticField("s_Log");
                
                // Upcast the object if necessary
                Type typeStaticAsObj = typeof(MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.Logging.Log>);
                // Same as s_Computer: the raw provider is wrapped in its shadow type.
                if (typeStaticAsObj.IsSubclassOf(typeof(BaseShadow))) {
                    System.Reflection.MethodInfo attachShadow = typeStaticAsObj.GetMethod("AttachShadow");
                    staticAsObj = attachShadow.Invoke(null, new object[] {
                                staticAsObj});
                }
                
                // return the data
                return ((MyProject_Accessor.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.Logging.Log>)(staticAsObj));
            }
            // Stores the shadow's Target, or null to clear the field.
            set {
                // Set the private static field
                m_privateType.SetStaticField("s_Log", ((value == null) 
                                ? null 
                                : value.Target));
            }
        }
        
        /// <summary>
        ///This type contains the CLR Proxy for type MyWpfExtension+MyWindows
        ///</summary>
        [ShadowingAttribute("IntelliTraceSampleApp.My.MyWpfExtension+MyWindows")]
        public class MyWindows : BaseShadow {
            
            // The backing type for the static shadow
            protected static PrivateType m_privateType;
            
            // The static constructor
            static MyWindows() {
                // The nested type is named with a plus sign, the runtime form for nested types, so
                // the name must keep that form.
                m_privateType = new PrivateType(
                    "IntelliTraceSampleApp, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                    "IntelliTraceSampleApp.My.MyWpfExtension+MyWindows");
            }
            
            // The constructor to initialize the shadow
            public MyWindows(PrivateObject a) : 
                    base(a) {
            }
            
            // The backing type for the static shadow
            public static PrivateType ShadowedType {
                get {
                    return m_privateType;
                }
            }
            
            // The wrapper constructor for constructing from an instance object
            public static MyWindows AttachShadow(object a) {
                return new MyWindows(new PrivateObject(a, m_privateType));
            }
            
            /// <summary>
            ///This accessor allows private instance state to be accessed from within unit tests.
            /// MainWindow
            ///</summary>
            [ShadowingAttribute("MainWindow")]
            public global::IntelliTraceSampleApp.MainWindow MainWindow {
                [ShadowingAttribute("get_MainWindow@0")]
                get {
                    // Goes through the real getter, so any lazy creation of the window it does
                    // runs in the test.
                    return ((global::IntelliTraceSampleApp.MainWindow)(this.m_privateObject.Invoke("get_MainWindow", new System.Type[0], new object[0])));
                }
                [ShadowingAttribute("set_MainWindow@1")]
                set {
                    this.m_privateObject.Invoke("set_MainWindow", new System.Type[] {
                                typeof(global::IntelliTraceSampleApp.MainWindow)}, new object[] {
                                value});
                }
            }
            
            /// <summary>
            ///This accessor allows private instance state to be accessed from within unit tests.
            /// Equals
            ///</summary>
            [ShadowingAttribute("Equals@1")]
            public override bool Equals(object o) {
                // A shadow argument is unwrapped so two shadows over the same object compare
                // through their targets.
                object[] paramArray = new object[] {
                        o};
                
                // Instrument the argument if it is instrumentable
                if (o != null) {
                    if (o is BaseShadow) {
                        paramArray[0] = ((BaseShadow)(o)).Target; // If the argument is a shadow, pass its target
                    }
                    else {
                        paramArray[0] = o;
                    }
                }
                
                // Invoke the private method
                return ((bool)(this.m_privateObject.Invoke("Equals", new System.Type[] {
                            typeof(object)}, paramArray)));
            }
            
            /// <summary>
            ///This accessor allows private instance state to be accessed from within unit tests.
            /// GetHashCode
            ///</summary>
            [ShadowingAttribute("GetHashCode@0")]
            public override int GetHashCode() {
                // Calls GetHashCode on the target, so it agrees with Equals above.
                return ((int)(this.m_privateObject.Invoke("GetHashCode", new System.Type[0], new object[0])));
            }
            
            /// <summary>
            ///This accessor allows private instance state to be accessed from within unit tests.
            /// GetType
            ///</summary>
            [ShadowingAttribute("GetType@0")]
            public System.Type GetType() {
                // This hides the inherited GetType and returns the target's type, not the
                // shadow's.
                return ((System.Type)(this.m_privateObject.Invoke("GetType", new System.Type[0], new object[0])));
            }
            
            /// <summary>
            ///This accessor allows private instance state to be accessed from within unit tests.
            /// ToString
            ///</summary>
            [ShadowingAttribute("ToString@0")]
            public override string ToString() {
                return ((string)(this.m_privateObject.Invoke("ToString", new System.Type[0], new object[0])));
            }
            
            /// <summary>
            ///This accessor allows private instance state to be accessed from within unit tests.
            ///This private variable shadow property allows you to observe and change the state of the m_MainWindow variable.
            ///</summary>
            [ShadowingAttribute("m_MainWindow")]
            public global::IntelliTraceSampleApp.MainWindow m_MainWindow {
                get {
                    // Reads the field directly, skipping whatever the MainWindow getter does.
                    return ((global::IntelliTraceSampleApp.MainWindow)(this.m_privateObject.GetField("m_MainWindow")));
                }
                set {
                    this.m_privateObject.SetField("m_MainWindow", value);
                }
            }
            
            /// <summary>
            ///This accessor allows private static state to be accessed from within unit tests.
            ///This private variable shadow property allows you to observe and change the state of the s_WindowBeingCreated variable.
            ///</summary>
            [ShadowingAttribute("s_WindowBeingCreated")]
            public static System.Collections.Hashtable s_WindowBeingCreated {
                get {
                    // The static table is shared by all instances; replacing or clearing it
                    // affects every later use in the run.
                    return ((System.Collections.Hashtable)(m_privateType.GetStaticField("s_WindowBeingCreated")));
                }
                set {
                    m_privateType.SetStaticField("s_WindowBeingCreated", value);
                }
            }
        }
    }
}
