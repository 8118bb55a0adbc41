// Stand-in for the engine's helpers, factories and 2D layers: the real 3D engine is not here. It
// draws nothing; it keeps the textures and lights that the callers name and look up again.
using System;
using System.Collections.Generic;

namespace RALVEVEX
{
    public struct TV_3DVECTOR
    {
        public float x, y, z;

        public TV_3DVECTOR(float x, float y, float z)
        {
            this.x = x;
            this.y = y;
            this.z = z;
        }
    }

    public class TVGlobals
    {
        /// <summary>Packs a colour as ARGB, each part from 0 to 1.</summary>
        public int RGBA(float r, float g, float b, float a)
        {
            return Part(a) << 24 | Part(r) << 16 | Part(g) << 8 | Part(b);
        }

        static int Part(float value)
        {
            return (int)(Math.Max(0f, Math.Min(1f, value)) * 255);
        }

        public TV_3DVECTOR Vector3(float x, float y, float z)
        {
            return new TV_3DVECTOR(x, y, z);
        }

        /// <summary>The index of the texture loaded under this name, or -1.</summary>
        public int GetTex(string name)
        {
            int index;
            return TVTextureFactory.Textures.TryGetValue(name, out index) ? index : -1;
        }
    }

    public class TVTextureFactory
    {
        internal static readonly Dictionary<string, int> Textures = new Dictionary<string, int>();

        public int LoadTexture(string file, string name)
        {
            TVEngine.Resolve("LoadTexture", file);
            int index;
            if (!Textures.TryGetValue(name, out index))
                Textures[name] = index = Textures.Count + 1;
            return index;
        }
    }

    public class TVLightEngine
    {
        readonly Dictionary<string, int> lights = new Dictionary<string, int>();
        int created;

        /// <summary>
        /// Only the name is kept here, mapped to a new index, and the position, colour, radius and
        /// specular power are dropped, whereas the engine's point light is placed and coloured by
        /// them.
        /// </summary>
        public int CreatePointLight(TV_3DVECTOR position, float r, float g, float b, float radius, string name, int specularPower)
        {
            lights[name] = ++created;
            return lights[name];
        }

        public void DeleteLight(int light)
        {
            foreach (var entry in new List<KeyValuePair<string, int>>(lights))
                if (entry.Value == light)
                    lights.Remove(entry.Key);
        }

        public int GetLightFromName(string name)
        {
            int index;
            return lights.TryGetValue(name, out index) ? index : -1;
        }

        public void SetLightProperties(int light, bool castShadows, bool lightmaps, bool specular) { }
        public void SetLightPosition(int light, float x, float y, float z) { }
        public void SetSpecularLighting(bool enable) { }
        public void SetGlobalAmbient(float r, float g, float b) { }
    }

    public class TVMaterialFactory { }

    public class TVPhysics { }

    public class TVScreen2DImmediate
    {
        public void Load_Background(string file)
        {
            TVEngine.Resolve("Load_Background", file);
        }

        public void Delete_Background() { }
        public void Action_Begin2D() { }
        public void Action_End2D() { }
        public void Draw_Background() { }
        public void Draw_Line(float x1, float y1, float x2, float y2, int color) { }
    }

    public class TVScreen2DText
    {
        int fonts;

        public int TextureFont_Create(string name, string font, int size, bool bold, bool underline, bool italic, bool international)
        {
            return ++fonts;
        }

        public void Action_BeginText() { }
        public void Action_EndText() { }
        public void TextureFont_DrawText(string text, float x, float y, int color) { }
    }
}
