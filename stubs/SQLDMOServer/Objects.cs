// Stands in for the COM server behind 005_SQLDMO: the objects that carry out its coclasses'
// interfaces. Backup does the host's part of SQLBackup plainly; members that nothing here needs
// are not carried out.
using System;
using SQLDMO;

namespace SQLDMOServer
{
    class BackupObject : HostObject, _Backup, _Backup2
    {
        public BackupObject() : base(typeof(BackupSink)) { }

        /// <summary>
        /// Raises two fixed PercentComplete events and then Complete without backing anything up,
        /// unlike SQL-DMO, whose SQLBackup performs the backup on the server.
        /// </summary>
        public void SQLBackup(_SQLServer ServerObject)
        {
            if (ServerObject == null)
                throw new ArgumentNullException("ServerObject");
            for (int percent = 50; percent <= 100; percent += 50)
                Raise("PercentComplete", percent + " percent backed up", percent);
            Raise("Complete", "Backup complete");
        }

        public void Abort() { throw NotCarriedOut(); }

        public string GenerateSQL() { throw NotCarriedOut(); }
    }

    class ServerObject : HostObject, _SQLServer
    {
        public ServerObject() : base(typeof(ServerSink)) { }
    }

    class BulkCopyObject : HostObject, _BulkCopy, _BulkCopy2
    {
        public BulkCopyObject() : base(typeof(BulkCopySink)) { }

        public void Abort() { throw NotCarriedOut(); }

        public void SetCodePage(SQLDMO_BCP_CODEPAGE_TYPE lNew, object UserCodePage) { throw NotCarriedOut(); }
    }

    class TransferObject : HostObject, _Transfer, _Transfer2
    {
        public TransferObject() : base(typeof(TransferSink)) { }

        public void AddObjectByName(string ObjectName, SQLDMO_OBJECT_TYPE ObjectType, object Owner) { throw NotCarriedOut(); }

        public void AddObject(DBObject DBObject) { throw NotCarriedOut(); }

        public NameList ListObjectNames(SQLDMO_OBJECT_TYPE ObjectType) { throw NotCarriedOut(); }

        public void Abort() { throw NotCarriedOut(); }

        public string RetrieveErrors() { throw NotCarriedOut(); }

        public string RetrieveWriteFileErrors() { throw NotCarriedOut(); }

        public void RemoveAllObjects() { throw NotCarriedOut(); }
    }
}
