// Stand-in for the robot's activities (UiPath.Core.Activities): LogMessage writes to standard
// output, the robot's log, and GetRobotCredential reads a local stand-in of the credential asset
// store, the JSON file named by the setting ROBOT_ASSETS:
// { "<folder>": { "<asset>": { "Username": "...", "Password": "..." } } }
using System;
using System.Activities;
using System.IO;
using System.Runtime.CompilerServices;
using System.Security;
using System.Text.Json;

namespace UiPath.Core.Activities
{
    public enum LogLevel
    {
        Info,
    }

    public enum CacheStrategyEnum
    {
        None,
    }

    public sealed class LogMessage : Activity
    {
        public InArgument<LogLevel> Level { get; set; }

        public InArgument<object> Message { get; set; }

        internal override void Execute(ActivityContext context)
        {
            Console.WriteLine($"{Level.Get(context)}: {Message.Get(context)}");
        }
    }

    public sealed class GetRobotCredential : Activity
    {
        public InArgument<int> TimeoutMS { get; set; }

        public InArgument<string> AssetName { get; set; }

        public InArgument<string> FolderPath { get; set; }

        public CacheStrategyEnum CacheStrategy { get; set; }

        public OutArgument<string> Username { get; set; }

        public OutArgument<SecureString> Password { get; set; }

        /// <summary>
        /// TimeoutMS and CacheStrategy are never read, and the store file is read in full on each
        /// run; the robot's activity waits at most TimeoutMS for the asset and caches it as
        /// CacheStrategy says.
        /// </summary>
        internal override void Execute(ActivityContext context)
        {
            var file = Environment.GetEnvironmentVariable("ROBOT_ASSETS");
            if (!File.Exists(file))
            {
                throw new FileNotFoundException($"The credential asset store '{file}' (ROBOT_ASSETS) does not exist.", file);
            }
            var folder = FolderPath.Get(context);
            var asset = AssetName.Get(context);
            using var store = JsonDocument.Parse(File.ReadAllText(file));
            if (!store.RootElement.TryGetProperty(folder, out var assets))
            {
                throw new InvalidOperationException($"The credential asset store has no folder '{folder}'.");
            }
            if (!assets.TryGetProperty(asset, out var credential))
            {
                throw new InvalidOperationException($"Folder '{folder}' has no asset '{asset}'.");
            }
            var password = new SecureString();
            foreach (var character in credential.GetProperty("Password").GetString())
            {
                password.AppendChar(character);
            }
            password.MakeReadOnly();
            Username.Set(context, credential.GetProperty("Username").GetString());
            Password.Set(context, password);
        }
    }

    internal static class Settings
    {
        // A run switches the current directory, so relative setting paths are made absolute
        // when the stand-ins are loaded.
        [ModuleInitializer]
        internal static void MakePathsAbsolute()
        {
            foreach (var name in new[] { "ROBOT_ASSETS", "BROWSER_PAGES" })
            {
                if (Environment.GetEnvironmentVariable(name) is string path)
                {
                    Environment.SetEnvironmentVariable(name, Path.GetFullPath(path));
                }
            }
        }
    }
}
