using System;
using RALVEVEX;

namespace TV3DemoPlugin
{
    /// <summary>
    /// Core Structure to handle all of the variables available to Plugins.
    /// </summary>
    public class Core
    {
        public TVEngine Engine;
        public TVScene Scene;
        public TVScreen2DImmediate Screen2DImmediate;
        public TVScreen2DText Screen2DText;
        public TVInputEngine InputEngine;
        public TVLightEngine LightEngine;
        public TVMaterialFactory MaterialFactory;
        public TVTextureFactory TextureFactory;
        public TVPhysics Physics;
        public TVGlobals Globals;
        public ResolutionStruct Resolution;
        public Boolean ForceClose;

        public Core()
        {
            // Resolution is created here so plugins can write its fields without a null check; its
            // Height, Width and BPP start at zero until set.
            Resolution = new ResolutionStruct();
            // Plugins may set ForceClose to true to ask the host to shut down.
            ForceClose = false;
        }
    }

    /// <summary>
    /// Structure to contain information regarding the currently set resolution
    /// </summary>
    public class ResolutionStruct
    {
        public int Height;
        public int Width;
        public int BPP;
    }
}
