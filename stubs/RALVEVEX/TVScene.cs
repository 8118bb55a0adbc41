// Stand-in for the engine's scene, meshes, shaders and particle systems: the real 3D engine is
// not here. It draws nothing; loads look for their files and write them to the debug file.
using System.Collections.Generic;
using System.IO;

namespace RALVEVEX
{
    public class TVScene
    {
        public TVMesh CreateMeshBuilder(string name) { return new TVMesh(); }
        public TVShader CreateShader(string name) { return new TVShader(); }
        public TVParticleSystem CreateParticleSystem() { return new TVParticleSystem(); }
        public void DestroyAllParticleSystems() { }
        public void RenderAllMeshes(bool all) { }
        public void FinalizeShadows() { }
    }

    public class TVMesh
    {
        public bool LoadTVM(string file, bool loadTextures, bool loadMaterials)
        {
            // Success here only means the file exists: nothing is read from it and both flags are
            // ignored, whereas the engine builds the mesh from the file's contents.
            return File.Exists(TVEngine.Resolve("LoadTVM", file));
        }

        public void AddFloor(int texture, float x1, float z1, float x2, float z2) { }
        public void SetTextureEx(int layer, int texture) { }
        public void SetColor(int color, bool allGroups) { }
        public void ComputeNormals() { }
        public void SetLightingMode(CONST_TV_LIGHTINGMODE mode) { }
        public void SetShadowCast(bool enable, bool selfShadow) { }
        public void SetShader(TVShader shader) { }
        public void Render() { }
        public void Destroy() { }
    }

    public class TVParticleSystem
    {
        public bool Load(string file)
        {
            return File.Exists(TVEngine.Resolve("TVParticleSystem.Load", file));
        }

        public void SetGlobalPosition(float x, float y, float z) { }
        public void Render() { }
        public void Update() { }
    }

    /// <summary>
    /// No shader compiler exists here: an effect is taken when its braces and parentheses pair up
    /// (line comments aside); else GetLastError tells the line of the fault as "(N): error: ...".
    /// </summary>
    public class TVShader
    {
        string lastError = "";

        public bool CreateFromEffectFile(string file)
        {
            string path = TVEngine.Resolve("CreateFromEffectFile", file);
            if (!File.Exists(path))
            {
                lastError = path + ": error: effect file not found";
                return false;
            }
            return CreateFromEffectString(File.ReadAllText(path));
        }

        public bool CreateFromEffectString(string effect)
        {
            var open = new Stack<KeyValuePair<char, int>>();
            int line = 1;
            for (int i = 0; i < effect.Length; i++)
            {
                char c = effect[i];
                if (c == '\n')
                    line++;
                else if (c == '/' && i + 1 < effect.Length && effect[i + 1] == '/')
                    while (i + 1 < effect.Length && effect[i + 1] != '\n') i++;
                else if (c == '{' || c == '(')
                    open.Push(new KeyValuePair<char, int>(c, line));
                else if (c == '}' || c == ')')
                {
                    if (open.Count == 0 || open.Peek().Key != (c == '}' ? '{' : '('))
                        return Fail(line, "unexpected '" + c + "'");
                    open.Pop();
                }
            }
            if (open.Count > 0)
                return Fail(open.Peek().Value, "'" + open.Peek().Key + "' is never closed");
            lastError = "";
            return true;
        }

        bool Fail(int line, string message)
        {
            lastError = "(" + line + "): error: " + message;
            return false;
        }

        public string GetLastError() { return lastError; }

        public void SetEffectParamFloat(string name, float value) { }
        public void Destroy() { }
    }
}
