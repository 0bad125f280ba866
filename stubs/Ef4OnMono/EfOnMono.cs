// Stand-in for the Entity Framework schema resources that Mono's System.Data.Entity.dll lacks,
// plus the one SQLite setting the EF4 parts need. Not part of the program: it lets the parts'
// ObjectContexts run under Mono against the shared SQLite Northwind database.
//
// Call Ef4OnMono.EfOnMono.Install() once before the first ObjectContext is made (for example from
// a Shared Sub New of the context's partial class). It
//  - answers AppDomain.ResourceResolve for EF's schema files (System.Data.Resources.*.xsd and the
//    like) with the EntityFramework 6.4.4 assembly, which holds the same resources under the same
//    names (Mono raises ResourceResolve when its own System.Data.Entity lacks them); that assembly
//    is embedded in this one and loaded from memory for reflection only (its resources), so it
//    never stands in for an assembly of the program that is also named EntityFramework (003);
//  - makes every opened SQLite connection read INTEGER columns (SQLite's auto-numbered keys, which
//    it returns as Int64) as Int32, so they fit the models' Int32 keys.
using System;
using System.Data;
using System.Data.SQLite;
using System.IO;
using System.Reflection;

namespace Ef4OnMono
{
    public static class EfOnMono
    {
        private static readonly object Gate = new object();
        private static bool installed;
        private static Assembly entityFramework;

        public static void Install()
        {
            lock (Gate)
            {
                if (installed) return;
                installed = true;
            }
            AppDomain.CurrentDomain.ResourceResolve += OnResourceResolve;
            SQLiteConnection.Changed += OnConnectionChanged;
        }

        private static Assembly OnResourceResolve(object sender, ResolveEventArgs args)
        {
            if (args.Name == null || !args.Name.StartsWith("System.Data.", StringComparison.Ordinal)) return null;
            lock (Gate)
            {
                if (entityFramework == null) entityFramework = LoadEntityFramework();
            }
            return entityFramework.GetManifestResourceInfo(args.Name) != null ? entityFramework : null;
        }

        private static Assembly LoadEntityFramework()
        {
            using (var stream = typeof(EfOnMono).Assembly.GetManifestResourceStream("EntityFramework.dll"))
            using (var bytes = new MemoryStream())
            {
                stream.CopyTo(bytes);
                return Assembly.ReflectionOnlyLoad(bytes.ToArray());
            }
        }

        private static void OnConnectionChanged(object sender, ConnectionEventArgs e)
        {
            var connection = sender as SQLiteConnection;
            if (connection == null || e.EventType != SQLiteConnectionEventType.Opened) return;
            connection.Flags |= SQLiteConnectionFlags.UseConnectionTypes;
            connection.AddTypeMapping("INTEGER", DbType.Int32, false);
        }
    }
}
