/*
 * Runs FileSearch with the filter *.txt over a temporary tree holding top.txt, top.log,
 * sub/mid.txt and sub/deeper/low.txt, then compares the paths that reach the callback. xUnit
 * builds a new instance for each test, so each test gets a fresh tree and an empty list, and
 * Dispose deletes the tree.
 */
using System;
using System.Collections.Generic;
using System.IO;
using Xunit;

namespace FileSearch.Tests
{
    public class FileSearchTests : IDisposable
    {
        readonly string root = Path.Combine(Path.GetTempPath(), "FileSearchTests-" + Guid.NewGuid().ToString("N"));
        readonly List<string> found = new List<string>();

        public FileSearchTests()
        {
            Directory.CreateDirectory(Path.Combine(root, "sub", "deeper"));
            foreach (var file in new[] { "top.txt", "top.log", Path.Combine("sub", "mid.txt"), Path.Combine("sub", "deeper", "low.txt") })
                File.WriteAllText(Path.Combine(root, file), "");
        }

        public void Dispose()
        {
            Directory.Delete(root, true);
        }

        List<string> Search(string start, bool recursive, bool status = false)
        {
            var search = new FileSearch { StartDirectory = start, Filter = "*.txt", Recursive = recursive, Status = status };
            search.Callback = found.Add;
            search.StartSearch();
            // Sorting removes any dependence on the order in which files are reported. Ordinally,
            // sub/deeper/low.txt comes before sub/mid.txt ('d' before 'm'), and both come before
            // top.txt.
            found.Sort(StringComparer.Ordinal);
            return found;
        }

        [Fact]
        public void WithoutRecursiveOnlyTheStartFoldersMatchesArrive()
        {
            Assert.Equal(new[] { Path.Combine(root, "top.txt") }, Search(root, false));
        }

        [Fact]
        public void WithRecursiveTheNestedMatchesArriveToo()
        {
            var expected = new[] { Path.Combine(root, "sub", "deeper", "low.txt"), Path.Combine(root, "sub", "mid.txt"), Path.Combine(root, "top.txt") };
            Assert.Equal(expected, Search(root, true));
        }

        [Fact]
        public void StatusTrueReportsNothing()
        {
            // With Status set, nothing arrives, even though the tree holds three matches.
            Assert.Empty(Search(root, true, status: true));
        }

        [Fact]
        public void AMissingStartFolderReportsNothingAndThrowsNothing()
        {
            Assert.Empty(Search(Path.Combine(root, "missing"), true));
        }
    }
}
