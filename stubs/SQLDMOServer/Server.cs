// Stands in for the COM server behind 005_SQLDMO, which these machines lack. Register hands its
// factory to the native CoCreateInstance stand-in (libole32.so, from ../ole32), so that creating
// one of the twelve event wrappers creates one of the stand-in's objects; Raise lets a caller raise a
// sink event that no declared member starts.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using SQLDMO;

namespace SQLDMOServer
{
    public static class Server
    {
        const int ClassNotRegistered = unchecked((int) 0x80040154);

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        delegate int Factory(ref Guid clsid, ref Guid iid, out IntPtr ppv);

        [DllImport("ole32")]
        static extern void SetFactory(Factory factory);

        static readonly Dictionary<Guid, Func<object>> classes = new Dictionary<Guid, Func<object>>
        {
            { typeof(__Backup).GUID, () => new BackupObject() },
            { typeof(__Backup2).GUID, () => new BackupObject() },
            { typeof(__BulkCopy).GUID, () => new BulkCopyObject() },
            { typeof(__BulkCopy2).GUID, () => new BulkCopyObject() },
            { typeof(__Replication).GUID, () => new HostObject(typeof(ReplicationSink)) },
            { typeof(__Replication2).GUID, () => new HostObject(typeof(ReplicationSink)) },
            { typeof(__Restore).GUID, () => new HostObject(typeof(RestoreSink)) },
            { typeof(__Restore2).GUID, () => new HostObject(typeof(RestoreSink)) },
            { typeof(__SQLServer).GUID, () => new ServerObject() },
            { typeof(__SQLServer2).GUID, () => new ServerObject() },
            { typeof(__Transfer).GUID, () => new TransferObject() },
            { typeof(__Transfer2).GUID, () => new TransferObject() },
        };

        // Kept so that the collector never frees the delegate that native code calls.
        static readonly Factory factory = Create;

        /// <summary>Makes this stand-in the server that creates the wrappers' COM objects.</summary>
        public static void Register()
        {
            SetFactory(factory);
        }

        static int Create(ref Guid clsid, ref Guid iid, out IntPtr ppv)
        {
            ppv = IntPtr.Zero;
            Func<object> create;
            if (!classes.TryGetValue(clsid, out create))
                return ClassNotRegistered;
            IntPtr unknown = Marshal.GetIUnknownForObject(create());
            try
            {
                return Marshal.QueryInterface(unknown, ref iid, out ppv);
            }
            finally
            {
                Marshal.Release(unknown);
            }
        }

        // The stand-in's object behind a wrapper that it created.
        static HostObject Of(object wrapper)
        {
            IntPtr unknown = Marshal.GetIUnknownForObject(wrapper);
            try
            {
                return (HostObject) Marshal.GetObjectForIUnknown(unknown);
            }
            finally
            {
                Marshal.Release(unknown);
            }
        }

        /// <summary>Raises the named sink event on the object behind the wrapper, and returns what
        /// each advised sink returned.</summary>
        public static object[] Raise(object wrapper, string eventName, params object[] args)
        {
            return Of(wrapper).Raise(eventName, args);
        }
    }
}
