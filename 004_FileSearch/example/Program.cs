using System;

// Usage: FileSearchExample.exe FOLDER FILTER [-r]
// Prints each file that FileSearch reports; -r searches the subfolders too.
static class Program
{
    static int Main(string[] args)
    {
        if (args.Length < 2 || args.Length > 3 || (args.Length == 3 && args[2] != "-r"))
        {
            Console.Error.WriteLine("Usage: FileSearchExample.exe FOLDER FILTER [-r]");
            return 2;
        }
        var search = new FileSearch.FileSearch();
        search.StartDirectory = args[0];
        search.Filter = args[1];
        search.Recursive = args.Length == 3;
        search.Callback = Console.WriteLine;
        search.StartSearch();
        return 0;
    }
}
