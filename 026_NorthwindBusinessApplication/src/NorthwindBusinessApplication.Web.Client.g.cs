namespace NorthwindBusinessApplication {
    using System;
    using System.ServiceModel;
    using System.Collections.Generic;
    using System.Linq;
    
    
    /// <summary>
    /// The 'Order' entity.
    /// </summary>
    [global::System.Runtime.Serialization.DataContractAttribute(Namespace="http://schemas.datacontract.org/2004/07/NorthwindBusinessApplication")]
    public sealed partial class Order : global::System.ServiceModel.DomainServices.Client.Entity {
        
        private string _customerID;
        
        private System.Nullable<int> _employeeID;
        
        private System.Nullable<decimal> _freight;
        
        private System.Nullable<System.DateTime> _orderDate;
        
        private int _orderID;
        
        private System.Nullable<System.DateTime> _requiredDate;
        
        private string _shipAddress;
        
        private string _shipCity;
        
        private string _shipCountry;
        
        private string _shipName;
        
        private System.Nullable<System.DateTime> _shippedDate;
        
        private string _shipPostalCode;
        
        private string _shipRegion;
        
        private System.Nullable<int> _shipVia;
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.DataAnnotations.StringLengthAttribute(5)]
        public string CustomerID {
            get {
                return this._customerID;
            }
            set {
                if ((this._customerID != value)) {
                    this.RaiseDataMemberChanging("CustomerID");
                    this.ValidateProperty("CustomerID", value);
                    this._customerID = value;
                    this.RaiseDataMemberChanged("CustomerID");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public System.Nullable<int> EmployeeID {
            get {
                return this._employeeID;
            }
            set {
                if ((this._employeeID != value)) {
                    this.RaiseDataMemberChanging("EmployeeID");
                    this.ValidateProperty("EmployeeID", value);
                    this._employeeID = value;
                    this.RaiseDataMemberChanged("EmployeeID");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public System.Nullable<decimal> Freight {
            get {
                return this._freight;
            }
            set {
                if ((this._freight != value)) {
                    this.RaiseDataMemberChanging("Freight");
                    this.ValidateProperty("Freight", value);
                    this._freight = value;
                    this.RaiseDataMemberChanged("Freight");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public System.Nullable<System.DateTime> OrderDate {
            get {
                return this._orderDate;
            }
            set {
                if ((this._orderDate != value)) {
                    this.RaiseDataMemberChanging("OrderDate");
                    this.ValidateProperty("OrderDate", value);
                    this._orderDate = value;
                    this.RaiseDataMemberChanged("OrderDate");
                }
            }
        }
        
        [global::System.ComponentModel.DataAnnotations.KeyAttribute()]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.DataAnnotations.EditableAttribute(false, AllowInitialValue=true)]
        [global::System.ComponentModel.DataAnnotations.RoundtripOriginalAttribute()]
        public int OrderID {
            get {
                return this._orderID;
            }
            set {
                if ((this._orderID != value)) {
                    this.ValidateProperty("OrderID", value);
                    this._orderID = value;
                    this.RaisePropertyChanged("OrderID");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public System.Nullable<System.DateTime> RequiredDate {
            get {
                return this._requiredDate;
            }
            set {
                if ((this._requiredDate != value)) {
                    this.RaiseDataMemberChanging("RequiredDate");
                    this.ValidateProperty("RequiredDate", value);
                    this._requiredDate = value;
                    this.RaiseDataMemberChanged("RequiredDate");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.DataAnnotations.StringLengthAttribute(60)]
        public string ShipAddress {
            get {
                return this._shipAddress;
            }
            set {
                if ((this._shipAddress != value)) {
                    this.RaiseDataMemberChanging("ShipAddress");
                    this.ValidateProperty("ShipAddress", value);
                    this._shipAddress = value;
                    this.RaiseDataMemberChanged("ShipAddress");
                }
            }
        }
        
        [global::System.ComponentModel.DataAnnotations.StringLengthAttribute(15)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string ShipCity {
            get {
                return this._shipCity;
            }
            set {
                if ((this._shipCity != value)) {
                    this.RaiseDataMemberChanging("ShipCity");
                    this.ValidateProperty("ShipCity", value);
                    this._shipCity = value;
                    this.RaiseDataMemberChanged("ShipCity");
                }
            }
        }
        
        [global::System.ComponentModel.DataAnnotations.StringLengthAttribute(15)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string ShipCountry {
            get {
                return this._shipCountry;
            }
            set {
                if ((this._shipCountry != value)) {
                    this.RaiseDataMemberChanging("ShipCountry");
                    this.ValidateProperty("ShipCountry", value);
                    this._shipCountry = value;
                    this.RaiseDataMemberChanged("ShipCountry");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.DataAnnotations.StringLengthAttribute(40)]
        public string ShipName {
            get {
                return this._shipName;
            }
            set {
                if ((this._shipName != value)) {
                    this.RaiseDataMemberChanging("ShipName");
                    this.ValidateProperty("ShipName", value);
                    this._shipName = value;
                    this.RaiseDataMemberChanged("ShipName");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public System.Nullable<System.DateTime> ShippedDate {
            get {
                return this._shippedDate;
            }
            set {
                if ((this._shippedDate != value)) {
                    this.RaiseDataMemberChanging("ShippedDate");
                    this.ValidateProperty("ShippedDate", value);
                    this._shippedDate = value;
                    this.RaiseDataMemberChanged("ShippedDate");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.DataAnnotations.StringLengthAttribute(10)]
        public string ShipPostalCode {
            get {
                return this._shipPostalCode;
            }
            set {
                if ((this._shipPostalCode != value)) {
                    this.RaiseDataMemberChanging("ShipPostalCode");
                    this.ValidateProperty("ShipPostalCode", value);
                    this._shipPostalCode = value;
                    this.RaiseDataMemberChanged("ShipPostalCode");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.DataAnnotations.StringLengthAttribute(15)]
        public string ShipRegion {
            get {
                return this._shipRegion;
            }
            set {
                if ((this._shipRegion != value)) {
                    this.RaiseDataMemberChanging("ShipRegion");
                    this.ValidateProperty("ShipRegion", value);
                    this._shipRegion = value;
                    this.RaiseDataMemberChanged("ShipRegion");
                }
            }
        }
        
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public System.Nullable<int> ShipVia {
            get {
                return this._shipVia;
            }
            set {
                if ((this._shipVia != value)) {
                    this.RaiseDataMemberChanging("ShipVia");
                    this.ValidateProperty("ShipVia", value);
                    this._shipVia = value;
                    this.RaiseDataMemberChanged("ShipVia");
                }
            }
        }
        
        /// <summary>
        /// Computes a value from the key properties of the Order entity that uniquely identifies the entity.
        /// </summary>
        /// <returns>An object instance that uniquely identifies the Order entity.</returns>
        public override object GetIdentity() {
            return this._orderID;
        }
    }
}
namespace NorthwindBusinessApplication {
    using System;
    using System.ServiceModel;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.ComponentModel.DataAnnotations;
    using System.Linq;
    using System.Runtime.Serialization;
    using System.Security.Principal;
    using System.ServiceModel.DomainServices.Client;
    using System.ServiceModel.DomainServices.Client.ApplicationServices;
    using System.ServiceModel.Web;
    using NorthwindBusinessApplication.Web;
    
    
    /// <summary>
    /// The DomainContext corresponding to the 'OrdersDomainService' DomainService.
    /// </summary>
    public sealed partial class OrdersDomainContext : global::System.ServiceModel.DomainServices.Client.DomainContext {
        
        #region Extensibility Method Definitions
        
        /// <summary>
        /// Called after a 'DomainContext' instance is created.
        /// </summary>
        partial void OnCreated();
        #endregion
        
        
        /// <summary>
        /// Initializes a new instance of the <see cref="OrdersDomainContext"/> class.
        /// </summary>
        public OrdersDomainContext() : 
                this(((global::System.ServiceModel.DomainServices.Client.DomainClient)(new global::System.ServiceModel.DomainServices.Client.WebDomainClient<OrdersDomainContext.IOrdersDomainServiceContract>(new System.Uri("NorthwindBusinessApplication-OrdersDomainService.svc", System.UriKind.Relative))))) {
        }
        
        /// <summary>
        /// Initializes a new instance of the <see cref="OrdersDomainContext"/> class with the specified service URI.
        /// </summary>
        public OrdersDomainContext(System.Uri serviceUri) : 
                this(((global::System.ServiceModel.DomainServices.Client.DomainClient)(new global::System.ServiceModel.DomainServices.Client.WebDomainClient<OrdersDomainContext.IOrdersDomainServiceContract>(serviceUri)))) {
        }
        
        /// <summary>
        /// Initializes a new instance of the <see cref="OrdersDomainContext"/> class with the specified domain client.
        /// </summary>
        public OrdersDomainContext(global::System.ServiceModel.DomainServices.Client.DomainClient domainClient) : 
                base(domainClient) {
            this.OnCreated();
        }
        
        /// <summary>
        /// Gets the set of <see cref="Order"/> entities that have been loaded into this <see cref="OrdersDomainContext"/>.
        /// </summary>
        public global::System.ServiceModel.DomainServices.Client.EntitySet<Order> Orders {
            get {
                return base.EntityContainer.GetEntitySet<Order>();
            }
        }
        
        /// <summary>
        /// Creates a new <see cref="EntityQuery{Order}"/> to query <see cref="Order"/> entities using the 'GetOrders' query.
        /// </summary>
        public global::System.ServiceModel.DomainServices.Client.EntityQuery<Order> GetOrdersQuery() {
            this.ValidateMethod("GetOrdersQuery", null);
            return base.CreateQuery<Order>("GetOrders", null, false, true);
        }
        
        /// <summary>
        /// Creates a new <see cref="InvokeOperation"/> that can be used to invoke the 'SaveChanges' method.
        /// </summary>
        public global::System.ServiceModel.DomainServices.Client.InvokeOperation SaveChanges(System.Action<global::System.ServiceModel.DomainServices.Client.InvokeOperation> callback, object userState) {
            this.ValidateMethod("SaveChanges", null);
            return this.InvokeOperation("SaveChanges", typeof(void), null, true, callback, userState);
        }
        
        /// <summary>
        /// Creates a new <see cref="InvokeOperation"/> that can be used to invoke the 'SaveChanges' method.
        /// </summary>
        public global::System.ServiceModel.DomainServices.Client.InvokeOperation SaveChanges() {
            this.ValidateMethod("SaveChanges", null);
            return this.InvokeOperation("SaveChanges", typeof(void), null, true, null, null);
        }
        
        /// <summary>
        /// Creates a new instance of the entity container.
        /// </summary>
        protected override global::System.ServiceModel.DomainServices.Client.EntityContainer CreateEntityContainer() {
            return new OrdersDomainContextEntityContainer();
        }
        
        /// <summary>
        /// Defines WCF service contract to be used by the client channel.
        /// </summary>
        [ServiceContractAttribute()]
        public interface IOrdersDomainServiceContract {
            
            [OperationContractAttribute(AsyncPattern=true, Action="http://tempuri.org/OrdersDomainService/GetOrders", ReplyAction="http://tempuri.org/OrdersDomainService/GetOrdersResponse")]
            [FaultContract(typeof(DomainServiceFault), Action="http://tempuri.org/OrdersDomainService/GetOrdersDomainServiceFault", Name="DomainServiceFault", Namespace="DomainServices")]
            [WebGet()]
            System.IAsyncResult BeginGetOrders(System.AsyncCallback callback, object asyncState);
            
            System.ServiceModel.DomainServices.Client.QueryResult<NorthwindBusinessApplication.Order> EndGetOrders(System.IAsyncResult result);
            
            [OperationContractAttribute(AsyncPattern=true, Action="http://tempuri.org/OrdersDomainService/SaveChanges", ReplyAction="http://tempuri.org/OrdersDomainService/SaveChangesResponse")]
            [FaultContract(typeof(DomainServiceFault), Action="http://tempuri.org/OrdersDomainService/SaveChangesDomainServiceFault", Name="DomainServiceFault", Namespace="DomainServices")]
            System.IAsyncResult BeginSaveChanges(System.AsyncCallback callback, object asyncState);
            
            void EndSaveChanges(System.IAsyncResult result);
            
            [OperationContractAttribute(AsyncPattern=true, Action="http://tempuri.org/OrdersDomainService/SubmitChanges", ReplyAction="http://tempuri.org/OrdersDomainService/SubmitChangesResponse")]
            [FaultContract(typeof(DomainServiceFault), Action="http://tempuri.org/OrdersDomainService/SubmitChangesDomainServiceFault", Name="DomainServiceFault", Namespace="DomainServices")]
            System.IAsyncResult BeginSubmitChanges(System.Collections.Generic.IEnumerable<global::System.ServiceModel.DomainServices.Client.ChangeSetEntry> changeSet, System.AsyncCallback callback, object asyncState);
            
            System.Collections.Generic.IEnumerable<global::System.ServiceModel.DomainServices.Client.ChangeSetEntry> EndSubmitChanges(System.IAsyncResult result);
        }
        
        /// <summary>
        /// Internal entity container holding the entity sets of this context.
        /// </summary>
        internal sealed partial class OrdersDomainContextEntityContainer : global::System.ServiceModel.DomainServices.Client.EntityContainer {
            
            public OrdersDomainContextEntityContainer() : 
                    base() {
                this.CreateEntitySet<Order>(global::System.ServiceModel.DomainServices.Client.EntitySetOperations.All);
            }
        }
    }
    
    /// <summary>
    /// Operations for the current Silverlight application.
    /// </summary>
    public sealed partial class WebContext : global::System.ServiceModel.DomainServices.Client.ApplicationServices.WebContextBase {
        
        /// <summary>
        /// Gets the current Silverlight application context.
        /// </summary>
        public static new WebContext Current {
            get {
                return ((WebContext)(global::System.ServiceModel.DomainServices.Client.ApplicationServices.WebContextBase.Current));
            }
        }
        
        /// <summary>
        /// Gets the current user.
        /// </summary>
        public new global::NorthwindBusinessApplication.Web.User User {
            get {
                return ((global::NorthwindBusinessApplication.Web.User)(base.User));
            }
        }
    }
}
namespace NorthwindBusinessApplication.Web {
    using System;
    using System.ServiceModel;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.ComponentModel.DataAnnotations;
    using System.Linq;
    using System.Runtime.Serialization;
    using System.Security.Principal;
    using System.ServiceModel.DomainServices.Client;
    using System.ServiceModel.DomainServices.Client.ApplicationServices;
    
    
    /// <summary>
    /// Represents the signed-in user.
    /// </summary>
    [global::System.Runtime.Serialization.DataContractAttribute(Namespace="http://schemas.datacontract.org/2004/07/NorthwindBusinessApplication.Web")]
    public sealed partial class User : global::System.ServiceModel.DomainServices.Client.Entity, global::System.Security.Principal.IIdentity, global::System.Security.Principal.IPrincipal {
        
        private string _friendlyName;
        
        private string _name;
        
        private global::System.Collections.Generic.IEnumerable<string> _roles;
        
        /// <summary>
        /// Gets the value to display for the DisplayName attribute.
        /// </summary>
        public string DisplayName {
            get {
                if ((string.IsNullOrEmpty(this.FriendlyName) == false)) {
                    return this.FriendlyName;
                }
                else {
                    return this.Name;
                }
            }
        }
        
        /// <summary>
        /// Initializes a new instance of the <see cref="User"/> class.
        /// </summary>
        public User() {
            this._name = string.Empty;
        }
        
        /// <summary>
        /// Gets or sets the 'FriendlyName' value.
        /// </summary>
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string FriendlyName {
            get {
                return this._friendlyName;
            }
            set {
                if ((string.Equals(this._friendlyName, value) == false)) {
                    this.RaiseDataMemberChanging("FriendlyName");
                    this.ValidateProperty("FriendlyName", value);
                    this._friendlyName = value;
                    this.RaiseDataMemberChanged("FriendlyName");
                }
            }
        }
        
        /// <summary>
        /// Gets or sets the 'Name' value.
        /// </summary>
        [global::System.ComponentModel.DataAnnotations.KeyAttribute()]
        [global::System.ComponentModel.DataAnnotations.RoundtripOriginalAttribute()]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.DataAnnotations.EditableAttribute(false, AllowInitialValue=true)]
        public string Name {
            get {
                return this._name;
            }
            set {
                if ((string.Equals(this._name, value) == false)) {
                    this.ValidateProperty("Name", value);
                    this._name = value;
                    this.RaisePropertyChanged("Name");
                    this.RaisePropertyChanged("IsAuthenticated");
                }
            }
        }
        
        /// <summary>
        /// Gets or sets the 'Roles' value.
        /// </summary>
        [global::System.ComponentModel.DataAnnotations.EditableAttribute(false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Collections.Generic.IEnumerable<string> Roles {
            get {
                return this._roles;
            }
            set {
                if ((object.Equals(this._roles, value) == false)) {
                    this.ValidateProperty("Roles", value);
                    this._roles = value;
                    this.RaisePropertyChanged("Roles");
                }
            }
        }
        
        /// <summary>
        /// Gets the authentication type of the user.
        /// </summary>
        public string AuthenticationType {
            get {
                return string.Empty;
            }
        }
        
        /// <summary>
        /// Gets a value indicating whether the user has been authenticated.
        /// </summary>
        public bool IsAuthenticated {
            get {
                return (string.IsNullOrEmpty(this.Name) == false);
            }
        }
        
        /// <summary>
        /// Computes a value from the key properties of the User entity that uniquely identifies the entity.
        /// </summary>
        /// <returns>An object instance that uniquely identifies the User entity.</returns>
        public override object GetIdentity() {
            return this._name;
        }
        
        /// <summary>
        /// Verifies whether the user is in the specified role.
        /// </summary>
        /// <param name="role">The specified role.</param>
        /// <returns>true if the user is in the specified role; otherwise false.</returns>
        public bool IsInRole(string role) {
            if ((this.Roles == null)) {
                return false;
            }
            else {
                return this.Roles.Contains(role);
            }
        }
        
        /// <summary>
        /// Gets a value indicating the user name.
        /// </summary>
        string System.Security.Principal.IIdentity.Name {
            get {
                return this.Name;
            }
        }
        
        /// <summary>
        /// Gets an object that represents the user identity.
        /// </summary>
        public System.Security.Principal.IIdentity Identity {
            get {
                return this;
            }
        }
    }
}
namespace NorthwindBusinessApplication.Web {
    using System;
    using System.ServiceModel;
    using System.Collections.Generic;
    using System.Linq;
    using System.ServiceModel.DomainServices.Client;
    using System.ServiceModel.Web;
    using NorthwindBusinessApplication.Web;
    
    
    /// <summary>
    /// The DomainContext corresponding to the 'AuthenticationService' DomainService.
    /// </summary>
    public sealed partial class AuthenticationContext : global::System.ServiceModel.DomainServices.Client.ApplicationServices.AuthenticationDomainContextBase {
        
        #region Extensibility Method Definitions
        
        /// <summary>
        /// Called after a 'DomainContext' instance is created.
        /// </summary>
        partial void OnCreated();
        #endregion
        
        
        /// <summary>
        /// Initializes a new instance of the <see cref="AuthenticationContext"/> class.
        /// </summary>
        public AuthenticationContext() : 
                this(((global::System.ServiceModel.DomainServices.Client.DomainClient)(new global::System.ServiceModel.DomainServices.Client.WebDomainClient<AuthenticationContext.IAuthenticationServiceContract>(new System.Uri("NorthwindBusinessApplication-Web-AuthenticationService.svc", System.UriKind.Relative))))) {
        }
        
        /// <summary>
        /// Initializes a new instance of the <see cref="AuthenticationContext"/> class with the specified service URI.
        /// </summary>
        public AuthenticationContext(System.Uri serviceUri) : 
                this(((global::System.ServiceModel.DomainServices.Client.DomainClient)(new global::System.ServiceModel.DomainServices.Client.WebDomainClient<AuthenticationContext.IAuthenticationServiceContract>(serviceUri)))) {
        }
        
        /// <summary>
        /// Initializes a new instance of the <see cref="AuthenticationContext"/> class with the specified domain client.
        /// </summary>
        public AuthenticationContext(global::System.ServiceModel.DomainServices.Client.DomainClient domainClient) : 
                base(domainClient) {
            this.OnCreated();
        }
        
        /// <summary>
        /// Gets the set of <see cref="User"/> entities that have been loaded into this <see cref="AuthenticationContext"/>.
        /// </summary>
        public global::System.ServiceModel.DomainServices.Client.EntitySet<User> Users {
            get {
                return base.EntityContainer.GetEntitySet<User>();
            }
        }
        
        /// <summary>
        /// Creates a new <see cref="EntityQuery{User}"/> to query <see cref="User"/> entities using the 'GetUser' query.
        /// </summary>
        public global::System.ServiceModel.DomainServices.Client.EntityQuery<User> GetUserQuery() {
            this.ValidateMethod("GetUserQuery", null);
            return base.CreateQuery<User>("GetUser", null, false, false);
        }
        
        /// <summary>
        /// Creates a new <see cref="EntityQuery{User}"/> to query <see cref="User"/> entities using the 'Login' query.
        /// </summary>
        public global::System.ServiceModel.DomainServices.Client.EntityQuery<User> LoginQuery(string userName, string password, bool isPersistent, string customData) {
            global::System.Collections.Generic.Dictionary<string, object> parameters = new global::System.Collections.Generic.Dictionary<string, object>();
            parameters.Add("userName", userName);
            parameters.Add("password", password);
            parameters.Add("isPersistent", isPersistent);
            parameters.Add("customData", customData);
            this.ValidateMethod("LoginQuery", parameters);
            return base.CreateQuery<User>("Login", parameters, true, false);
        }
        
        /// <summary>
        /// Creates a new <see cref="EntityQuery{User}"/> to query <see cref="User"/> entities using the 'Logout' query.
        /// </summary>
        public global::System.ServiceModel.DomainServices.Client.EntityQuery<User> LogoutQuery() {
            this.ValidateMethod("LogoutQuery", null);
            return base.CreateQuery<User>("Logout", null, true, false);
        }
        
        /// <summary>
        /// Creates a new instance of the entity container.
        /// </summary>
        protected override global::System.ServiceModel.DomainServices.Client.EntityContainer CreateEntityContainer() {
            return new AuthenticationContextEntityContainer();
        }
        
        /// <summary>
        /// Defines WCF service contract to be used by the client channel.
        /// </summary>
        [ServiceContractAttribute()]
        public interface IAuthenticationServiceContract {
            
            [OperationContractAttribute(AsyncPattern=true, Action="http://tempuri.org/AuthenticationService/GetUser", ReplyAction="http://tempuri.org/AuthenticationService/GetUserResponse")]
            [FaultContract(typeof(DomainServiceFault), Action="http://tempuri.org/AuthenticationService/GetUserDomainServiceFault", Name="DomainServiceFault", Namespace="DomainServices")]
            [WebGet()]
            System.IAsyncResult BeginGetUser(System.AsyncCallback callback, object asyncState);
            
            System.ServiceModel.DomainServices.Client.QueryResult<User> EndGetUser(System.IAsyncResult result);
            
            [OperationContractAttribute(AsyncPattern=true, Action="http://tempuri.org/AuthenticationService/Login", ReplyAction="http://tempuri.org/AuthenticationService/LoginResponse")]
            [FaultContract(typeof(DomainServiceFault), Action="http://tempuri.org/AuthenticationService/LoginDomainServiceFault", Name="DomainServiceFault", Namespace="DomainServices")]
            System.IAsyncResult BeginLogin(string userName, string password, bool isPersistent, string customData, System.AsyncCallback callback, object asyncState);
            
            System.ServiceModel.DomainServices.Client.QueryResult<User> EndLogin(System.IAsyncResult result);
            
            [OperationContractAttribute(AsyncPattern=true, Action="http://tempuri.org/AuthenticationService/Logout", ReplyAction="http://tempuri.org/AuthenticationService/LogoutResponse")]
            [FaultContract(typeof(DomainServiceFault), Action="http://tempuri.org/AuthenticationService/LogoutDomainServiceFault", Name="DomainServiceFault", Namespace="DomainServices")]
            System.IAsyncResult BeginLogout(System.AsyncCallback callback, object asyncState);
            
            System.ServiceModel.DomainServices.Client.QueryResult<User> EndLogout(System.IAsyncResult result);
            
            [OperationContractAttribute(AsyncPattern=true, Action="http://tempuri.org/AuthenticationService/SubmitChanges", ReplyAction="http://tempuri.org/AuthenticationService/SubmitChangesResponse")]
            [FaultContract(typeof(DomainServiceFault), Action="http://tempuri.org/AuthenticationService/SubmitChangesDomainServiceFault", Name="DomainServiceFault", Namespace="DomainServices")]
            System.IAsyncResult BeginSubmitChanges(System.Collections.Generic.IEnumerable<global::System.ServiceModel.DomainServices.Client.ChangeSetEntry> changeSet, System.AsyncCallback callback, object asyncState);
            
            System.Collections.Generic.IEnumerable<global::System.ServiceModel.DomainServices.Client.ChangeSetEntry> EndSubmitChanges(System.IAsyncResult result);
        }
        
        /// <summary>
        /// Internal entity container holding the entity sets of this context.
        /// </summary>
        internal sealed partial class AuthenticationContextEntityContainer : global::System.ServiceModel.DomainServices.Client.EntityContainer {
            
            public AuthenticationContextEntityContainer() : 
                    base() {
                this.CreateEntitySet<User>(global::System.ServiceModel.DomainServices.Client.EntitySetOperations.Edit);
            }
        }
    }
}
namespace NorthwindBusinessApplication {
    
    
    /// <summary>
    /// Strongly typed resources.
    /// </summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    public class RegistrationDataResources {
        
        private static global::System.Resources.ResourceManager resourceMan;
        
        private static global::System.Globalization.CultureInfo resourceCulture;
        
        internal RegistrationDataResources() {
        }
        
        /// <summary>
        /// Returns the cached ResourceManager instance used by this class.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(resourceMan, null)) {
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("NorthwindBusinessApplication.RegistrationDataResources", typeof(RegistrationDataResources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }
        
        /// <summary>
        /// Overrides the current thread's CurrentUICulture property for all
        /// resource lookups using this strongly typed resource class.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Globalization.CultureInfo Culture {
            get {
                return resourceCulture;
            }
            set {
                resourceCulture = value;
            }
        }
        
        public static string EmailLabel {
            get {
                return ResourceManager.GetString("EmailLabel", resourceCulture);
            }
        }
        
        public static string FriendlyNameLabel {
            get {
                return ResourceManager.GetString("FriendlyNameLabel", resourceCulture);
            }
        }
        
        public static string PasswordConfirmationLabel {
            get {
                return ResourceManager.GetString("PasswordConfirmationLabel", resourceCulture);
            }
        }
        
        public static string PasswordLabel {
            get {
                return ResourceManager.GetString("PasswordLabel", resourceCulture);
            }
        }
        
        public static string SecurityAnswerLabel {
            get {
                return ResourceManager.GetString("SecurityAnswerLabel", resourceCulture);
            }
        }
        
        public static string SecurityQuestionLabel {
            get {
                return ResourceManager.GetString("SecurityQuestionLabel", resourceCulture);
            }
        }
        
        public static string UserNameLabel {
            get {
                return ResourceManager.GetString("UserNameLabel", resourceCulture);
            }
        }

        public static string FriendlyNameDescription {
            get {
                return ResourceManager.GetString("FriendlyNameDescription", resourceCulture);
            }
        }

        public static string PasswordDescription {
            get {
                return ResourceManager.GetString("PasswordDescription", resourceCulture);
            }
        }
    }
    
    /// <summary>
    /// Strongly typed resources.
    /// </summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    public class ErrorResources {
        
        private static global::System.Resources.ResourceManager resourceMan;
        
        private static global::System.Globalization.CultureInfo resourceCulture;
        
        internal ErrorResources() {
        }
        
        /// <summary>
        /// Returns the cached ResourceManager instance used by this class.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(resourceMan, null)) {
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("NorthwindBusinessApplication.ErrorResources", typeof(ErrorResources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }
        
        /// <summary>
        /// Overrides the current thread's CurrentUICulture property for all
        /// resource lookups using this strongly typed resource class.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Globalization.CultureInfo Culture {
            get {
                return resourceCulture;
            }
            set {
                resourceCulture = value;
            }
        }
        
        public static string ErrorBadUserNameOrPassword {
            get {
                return ResourceManager.GetString("ErrorBadUserNameOrPassword", resourceCulture);
            }
        }
        
        public static string MembershipCreateStatusDuplicateEmail {
            get {
                return ResourceManager.GetString("MembershipCreateStatusDuplicateEmail", resourceCulture);
            }
        }
        
        public static string MembershipCreateStatusDuplicateUserName {
            get {
                return ResourceManager.GetString("MembershipCreateStatusDuplicateUserName", resourceCulture);
            }
        }
        
        public static string MembershipCreateStatusProviderError {
            get {
                return ResourceManager.GetString("MembershipCreateStatusProviderError", resourceCulture);
            }
        }
        
        public static string MembershipCreateStatusUserRejected {
            get {
                return ResourceManager.GetString("MembershipCreateStatusUserRejected", resourceCulture);
            }
        }
        
        public static string ValidationErrorBadFriendlyNameLength {
            get {
                return ResourceManager.GetString("ValidationErrorBadFriendlyNameLength", resourceCulture);
            }
        }
        
        public static string ValidationErrorBadPasswordLength {
            get {
                return ResourceManager.GetString("ValidationErrorBadPasswordLength", resourceCulture);
            }
        }
        
        public static string ValidationErrorBadPasswordStrength {
            get {
                return ResourceManager.GetString("ValidationErrorBadPasswordStrength", resourceCulture);
            }
        }
        
        public static string ValidationErrorBadUserNameLength {
            get {
                return ResourceManager.GetString("ValidationErrorBadUserNameLength", resourceCulture);
            }
        }
        
        public static string ValidationErrorInvalidEmail {
            get {
                return ResourceManager.GetString("ValidationErrorInvalidEmail", resourceCulture);
            }
        }
        
        public static string ValidationErrorInvalidUserName {
            get {
                return ResourceManager.GetString("ValidationErrorInvalidUserName", resourceCulture);
            }
        }
        
        public static string ValidationErrorPasswordConfirmationMismatch {
            get {
                return ResourceManager.GetString("ValidationErrorPasswordConfirmationMismatch", resourceCulture);
            }
        }
        
        public static string ValidationErrorRequiredField {
            get {
                return ResourceManager.GetString("ValidationErrorRequiredField", resourceCulture);
            }
        }
    }
}
