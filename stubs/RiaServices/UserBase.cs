// Stand-in for WCF RIA Services' UserBase (server side), which can't be had here: the base of the
// user entity an authentication service returns (015's Web.User). Only the members 015 and the
// client proxies generated from it (026) use.
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;

namespace System.ServiceModel.DomainServices.Server.ApplicationServices
{
    public abstract class UserBase
    {
        /// <summary>The user's login name; it identifies the user entity.</summary>
        [Key]
        public string Name { get; set; }

        /// <summary>The roles the user belongs to.</summary>
        public IEnumerable<string> Roles { get; set; }
    }
}
