namespace IntelliTraceSampleApp.My {
    using Microsoft.VisualStudio.TestTools.UnitTesting;
    
    
    /// <summary>
    ///This type contains the CLR Proxy for type MyProject
    ///</summary>
    [ShadowingAttribute("IntelliTraceSampleApp.My.MyProject")]
    [System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Maintainability", "CA1506:AvoidExcessiveClassCoupling")]
    public class MyProject_Accessor : BaseShadow {
        
        // The backing type for the static shadow
        protected static PrivateType m_privateType;
        
        // The static constructor
        static MyProject_Accessor() {
            // The assembly name and type name are matched by string at run time, so renaming the
            // app, changing its version or moving this type breaks every accessor here with a
            // type-load failure, not a compile error.
            m_privateType = new PrivateType(
                "IntelliTraceSampleApp, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                "IntelliTraceSampleApp.My.MyProject");
        }
        
        // The constructor to initialize the shadow
        public MyProject_Accessor(PrivateObject a) : 
                base(a) {
        }
        
        // The backing type for the static shadow
        public static PrivateType ShadowedType {
            get {
                return m_privateType;
            }
        }
        
        // The wrapper constructor for constructing from an instance object
        public static MyProject_Accessor AttachShadow(object a) {
            // The wrapped object must be an instance of the shadowed type; PrivateObject is given
            // the type explicitly so members are looked up on it, not on a subclass.
            return new MyProject_Accessor(new PrivateObject(a, m_privateType));
        }
        
        /// <summary>
        ///This type contains the CLR Proxy for type ThreadSafeObjectProvider`1
        ///</summary>
        [ShadowingAttribute("IntelliTraceSampleApp.My.MyProject+ThreadSafeObjectProvider`1")]
        public class ThreadSafeObjectProvider<T> : BaseShadow {
            
            // The backing type for the static shadow
            protected static PrivateType m_privateType;
            
            // The static constructor
            static ThreadSafeObjectProvider() {
                // The target type name is worked out from this shadow's own generic instance, so
                // each closed T gets its own private type, for example Computer or Log.
                m_privateType = new PrivateType(
                    "IntelliTraceSampleApp, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                    BaseShadow.GetTargetType(typeof(MyProject_Accessor.ThreadSafeObjectProvider<>).MakeGenericType(new System.Type[] {
                                typeof(T)})).FullName);
            }
            
            // The constructor to initialize the shadow
            public ThreadSafeObjectProvider(PrivateObject a) : 
                    base(a) {
            }
            
            // The backing type for the static shadow
            public static PrivateType ShadowedType {
                get {
                    return m_privateType;
                }
            }
            
            // The wrapper constructor for constructing from an instance object
            public static ThreadSafeObjectProvider<T> AttachShadow(object a) {
                // Used by the static field getters in MyWpfExtension_Accessor to wrap the raw
                // provider they read.
                return new ThreadSafeObjectProvider<T>(new PrivateObject(a, m_privateType));
            }
        }
    }
}
