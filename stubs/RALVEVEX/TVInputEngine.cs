// Stand-in for the engine's input: the real 3D engine is not here. Keys are read from the real
// keyboard of the X display (XQueryKeymap), in a window and in full screen alike.
using System;
using System.Runtime.InteropServices;

namespace RALVEVEX
{
    public class TVInputEngine
    {
        [DllImport("libX11.so.6")]
        static extern IntPtr XOpenDisplay(IntPtr name);

        [DllImport("libX11.so.6")]
        static extern byte XKeysymToKeycode(IntPtr display, UIntPtr keysym);

        [DllImport("libX11.so.6")]
        static extern int XQueryKeymap(IntPtr display, byte[] keys);

        const uint XK_Escape = 0xff1b;

        static IntPtr display;

        public bool Initialize(bool keyboard, bool mouse)
        {
            if (display == IntPtr.Zero)
                display = XOpenDisplay(IntPtr.Zero);
            return display != IntPtr.Zero;
        }

        public bool IsKeyPressed(CONST_TV_KEY key)
        {
            if (display == IntPtr.Zero || key != CONST_TV_KEY.TV_KEY_ESCAPE)
                return false;
            byte code = XKeysymToKeycode(display, (UIntPtr)XK_Escape);
            byte[] keys = new byte[32];
            XQueryKeymap(display, keys);
            return (keys[code / 8] & (1 << (code % 8))) != 0;
        }
    }
}
