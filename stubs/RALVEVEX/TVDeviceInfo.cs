// Stand-in for the engine's device information: the real 3D engine is not here. Each screen of
// the display is one adapter, whose only display mode is the screen's size and bit depth; no
// shader and no special effect is supported.
using System.Windows.Forms;

namespace RALVEVEX
{
    public struct TV_MODEFORMAT
    {
        public int Width;
        public int Height;
        /// <summary>The bit depth.</summary>
        public int Format;
    }

    public class TVDeviceInfo
    {
        int adapter;

        public int GetAdapterCount() { return Screen.AllScreens.Length; }
        public void SetCurrentAdapter(int index) { adapter = index; }
        public string GetAdapterName() { return Screen.AllScreens[adapter].DeviceName; }

        public TV_MODEFORMAT GetCurrentDisplayMode()
        {
            Screen screen = Screen.AllScreens[adapter];
            return new TV_MODEFORMAT { Width = screen.Bounds.Width, Height = screen.Bounds.Height, Format = screen.BitsPerPixel };
        }

        public int GetDisplayModeCount() { return 1; }
        public TV_MODEFORMAT GetDisplayMode(int index) { return GetCurrentDisplayMode(); }

        public bool IsPixelShaderSupported() { return false; }
        public bool IsVertexShaderSupported() { return false; }
        public float GetMaxPixelShaderVersion() { return 0; }
        public float GetMaxVertexShaderVersion() { return 0; }
        public int GetMaxAnisotropy() { return 1; }
        public bool IsBumpmappingSupported() { return false; }
        public bool IsReflectionSupported() { return false; }
        public bool IsStencilShadowsSupported() { return false; }
        public bool IsDoubleSidedStencilSupported() { return false; }
    }
}
