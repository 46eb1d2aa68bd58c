using System;
using System.IO;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace StarterDataAccess.Tests
{
    /// <summary>
    /// Points the per-user data folder (LocalApplicationData) into a new temporary folder before
    /// the code under test reads it.
    /// </summary>
    public static class TestFolder
    {
        public static readonly string Root = Init();

        private static string Init()
        {
            string root = Path.Combine(Path.GetTempPath(), "StarterTests-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(root);
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", root);
            return root;
        }

        public static string StarterFolder => Path.Combine(Root, "Contoso", "Starter");
    }
}
