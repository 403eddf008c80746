using System;
using SQLDMO;

// Runs the event wrappers against the stand-in for the COM server: a backup's progress events,
// then a server message, then the same again once the handlers are removed.
static class Program
{
    static void Main()
    {
        SQLDMOServer.Server.Register();

        var server = new SQLServer();
        var backup = new Backup();

        BackupSink_PercentCompleteEventHandler percent = (message, p) => Console.WriteLine("PercentComplete: " + message + " (" + p + ")");
        BackupSink_CompleteEventHandler complete = message => Console.WriteLine("Complete: " + message);
        ServerSink_ServerMessageEventHandler serverMessage = (severity, number, state, message) =>
            Console.WriteLine("ServerMessage: " + message + " (severity " + severity + ", number " + number + ", state " + state + ")");

        backup.PercentComplete += percent;
        backup.Complete += complete;
        server.add_ServerMessage(serverMessage);

        backup.SQLBackup(server);
        SQLDMOServer.Server.Raise(server, "ServerMessage", 10, 50000, 1, "A message from the server.");

        backup.PercentComplete -= percent;
        backup.Complete -= complete;
        server.remove_ServerMessage(serverMessage);

        Console.WriteLine("Handlers removed; running the backup and sending the message again.");
        backup.SQLBackup(server);
        SQLDMOServer.Server.Raise(server, "ServerMessage", 10, 50000, 1, "A message from the server.");
        Console.WriteLine("Done.");
    }
}
