namespace IntelliTraceSampleApp {
    using Microsoft.VisualStudio.TestTools.UnitTesting;
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Windows;
    
    
    /// <summary>
    ///This type contains the CLR Proxy for type Application
    ///</summary>
    [ShadowingAttribute("IntelliTraceSampleApp.Application")]
    [SuppressMessageAttribute("Microsoft.Maintainability", "CA1506:AvoidExcessiveClassCoupling")]
    public class Application_Accessor : BaseShadow {
        
        // The backing type for the static shadow
        protected static PrivateType m_privateType;
        
        // The static constructor
        static Application_Accessor() {
            // The type is found by assembly and type name at run time, so a rename or version
            // change fails only when a test first touches this accessor.
            m_privateType = new PrivateType(
                "IntelliTraceSampleApp, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                "IntelliTraceSampleApp.Application");
        }
        
        // The constructor to initialize the shadow
        public Application_Accessor(PrivateObject a) : 
                base(a) {
        }
        
        // The backing type for the static shadow
        public static PrivateType ShadowedType {
            get {
                return m_privateType;
            }
        }
        
        // The wrapper constructor for constructing from an instance object
        public static Application_Accessor AttachShadow(object a) {
            return new Application_Accessor(new PrivateObject(a, m_privateType));
        }
        
        /// <summary>
        ///This accessor allows private static state to be accessed from within unit tests.
        /// __ENCAddToList
        ///</summary>
        [ShadowingAttribute("__ENCAddToList@1")]
        public static void __ENCAddToList(object value) {
            // A shadow argument is swapped for its Target so the private method gets the real
            // object; null and plain objects pass through unchanged.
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
        /// Info
        ///</summary>
        [ShadowingAttribute("Info")]
        public global::Microsoft.VisualBasic.ApplicationServices.AssemblyInfo Info {
            [ShadowingAttribute("get_Info@0")]
            get {
                // Info is reached through its private getter by name, so the call fails at run
                // time if the getter is renamed.
                return ((global::Microsoft.VisualBasic.ApplicationServices.AssemblyInfo)(this.m_privateObject.Invoke("get_Info", new System.Type[0], new object[0])));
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
        ///This accessor allows private static state to be accessed from within unit tests.
        /// Main
        ///</summary>
        [ShadowingAttribute("Main@0")]
        public static void Main() {
            // This calls the app's real entry point, which may start the application and block the
            // test thread until it exits.
            m_privateType.InvokeStatic("Main", new System.Type[0], new object[0]);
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
                // The field type is a List, never a BaseShadow, so this branch is never taken and
                // the raw list is returned.
                if (typeStaticAsObj.IsSubclassOf(typeof(BaseShadow))) {
                    System.Reflection.MethodInfo attachShadow = typeStaticAsObj.GetMethod("AttachShadow");
                    staticAsObj = attachShadow.Invoke(null, new object[] {
                                staticAsObj});
                }
                
                // return the data
                return ((global::System.Collections.Generic.List<System.WeakReference>)(staticAsObj));
            }
            // Setting null or a new list replaces the shared static field for every later caller
            // in the same test run.
            set {
                // Set the private static field
                m_privateType.SetStaticField("__ENCList", value);
            }
        }
    }
}
