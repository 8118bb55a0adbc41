namespace RALVEVEX
{
   /// <summary>
   /// Values are explicit integers, likely passed to the native engine, so renumbering or
   /// reordering members changes their meaning.
   /// </summary>
   public enum CONST_TV_RENDERSURFACE_DEPTHBUFFERMODE
   {
      TV_RENDERSURFACE_DEPTHBUFFER_NONE = 0,
      TV_RENDERSURFACE_DEPTHBUFFER_CREATE_OWN = 1,
      TV_RENDERSURFACE_DEPTHBUFFER_SHARE_MAIN = 2,
      TV_RENDERSURFACE_DEPTHBUFFER_SHARE_RS = 3,
      TV_RENDERSURFACE_DEPTHBUFFER_CREATE_DEPTH_TEXTURE = 4,
      TV_RENDERSURFACE_DEPTHBUFFER_CREATE_SHADOWMAP_TEXTURE = 5,
   }
   
   public enum CONST_TV_LANDSCAPE_HOLETYPE
   {
      TV_HOLE_NONE = 0,
      TV_HOLE_QUAD_INVISIBLE_NO_COLLISION = 1,
      /// <summary>
      /// Hole stays invisible but still takes part in collision.
      /// </summary>
      TV_HOLE_QUAD_INVISIBLE_WITH_COLLISION = 2,
   }

	public enum CONST_TV_KEY
	{
		TV_KEY_ESCAPE = 1
	}
	public enum CONST_TV_LIGHTINGMODE
	{
		TV_LIGHTING_MANAGED = 0,
		TV_LIGHTING_BUMPMAPPING_TANGENTSPACE = 1,
		TV_LIGHTING_PRT = 2
	}
}
