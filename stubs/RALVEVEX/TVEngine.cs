// Stand-in for the engine's core object: the real 3D engine is not here. It draws nothing; it
// keeps the search folders, the debug file and the engine's clocks that the callers read.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;

namespace RALVEVEX
{
    public class TVEngine
    {
        static readonly List<string> searchDirectories = new List<string>();
        static string debugFile;

        readonly Stopwatch clock = new Stopwatch();
        double lastElapsedCall;
        readonly TVCamera camera = new TVCamera();

        public void SetDebugFile(string file)
        {
            debugFile = LocalPath(file);
            File.WriteAllText(debugFile, "");
        }

        public bool Init3DWindowed(IntPtr windowHandle, bool resizeWithWindow = true)
        {
            Start();
            Log("Init3DWindowed: window " + windowHandle);
            return true;
        }

        public bool Init3DFullscreen(int width, int height, int bitDepth)
        {
            Start();
            Log("Init3DFullscreen: " + width + "x" + height + "x" + bitDepth);
            return true;
        }

        void Start()
        {
            clock.Restart();
            lastElapsedCall = 0;
        }

        /// <summary>Real milliseconds since the previous call (since init for the first).</summary>
        public float AccurateTimeElapsed()
        {
            double now = clock.Elapsed.TotalMilliseconds;
            double elapsed = now - lastElapsedCall;
            lastElapsedCall = now;
            return (float)elapsed;
        }

        /// <summary>Real milliseconds since init.</summary>
        public float TickCount()
        {
            return (float)clock.Elapsed.TotalMilliseconds;
        }

        public void ClearSearchDirectories()
        {
            searchDirectories.Clear();
        }

        public void SetSearchDirectory(string directory)
        {
            searchDirectories.Clear();
            searchDirectories.Add(LocalPath(directory));
        }

        public void AddSearchDirectory(string directory)
        {
            searchDirectories.Add(LocalPath(directory));
        }

        public TVCamera GetCamera()
        {
            return camera;
        }

        public void DisplayFPS(bool display) { }
        public void Clear() { }
        public void RenderToScreen() { }
        public void ResizeDevice() { }
        public void ReleaseAll() { }

        internal static string LocalPath(string path)
        {
            return path.Replace('\\', Path.DirectorySeparatorChar);
        }

        /// <summary>
        /// Finds a file given to a load in the search folders, and writes to the debug file where
        /// it was looked for and whether it was there.
        /// </summary>
        internal static string Resolve(string what, string file)
        {
            string path = LocalPath(file);
            if (!Path.IsPathRooted(path))
            {
                string found = searchDirectories.Find(dir => File.Exists(Path.Combine(dir, path)));
                path = Path.GetFullPath(Path.Combine(found ?? (searchDirectories.Count > 0 ? searchDirectories[0] : ""), path));
            }
            Log(what + ": " + path + (File.Exists(path) ? " (found)" : " (NOT FOUND)"));
            return path;
        }

        internal static void Log(string line)
        {
            if (debugFile != null)
                File.AppendAllText(debugFile, line + Environment.NewLine);
        }
    }

    public class TVCamera
    {
        TV_3DVECTOR position, lookAt;

        public void SetPosition(float x, float y, float z)
        {
            position = new TV_3DVECTOR(x, y, z);
        }

        public void SetLookAt(float x, float y, float z)
        {
            lookAt = new TV_3DVECTOR(x, y, z);
        }
    }
}
