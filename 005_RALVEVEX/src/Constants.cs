/*
 * Named integer codes for engine settings, grouped by the setting each enum selects;
 * TVMesh.SetLightingMode and TVInputEngine.IsKeyPressed take two of these enums as arguments.
 */
namespace RALVEVEX
{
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
      TV_HOLE_QUAD_INVISIBLE_WITH_COLLISION = 2,
   }

   public enum CONST_TV_KEY
   {
      /// <summary>
      /// Escape is the only key declared; the input stub answers IsKeyPressed for it alone, and it
      /// reads the X Escape keysym rather than this value.
      /// </summary>
      TV_KEY_ESCAPE = 1
   }
   public enum CONST_TV_LIGHTINGMODE
   {
      TV_LIGHTING_MANAGED = 0,
      TV_LIGHTING_BUMPMAPPING_TANGENTSPACE = 1,
      TV_LIGHTING_PRT = 2
   }
   public enum CONST_TV_ACTORMODE
   {
      TV_ACTORMODE_FASTEST = 3,
      TV_ACTORMODE_CPU = 2,
      TV_ACTORMODE_BLENDING = 1,
      TV_ACTORMODE_SHADER = 0
   }
   /// <summary>
   /// Radians are 0, so a default CONST_TV_ANGLE value means radians.
   /// </summary>
   public enum CONST_TV_ANGLE
   {
      TV_ANGLE_DEGREE = 1,
      TV_ANGLE_RADIAN = 0
   }
   public enum CONST_TV_ATTRACTORVELOCITYPOWER
   {
      TV_ATTRACTORPOWER_VELOCITYTHIRDORDER = 3,
      TV_ATTRACTORPOWER_VELOCITYQUADRATIC = 2,
      TV_ATTRACTORPOWER_VELOCITYLINEAR = 1,
      TV_ATTRACTORPOWER_CONSTANT = 0
   }
   public enum CONST_TV_BILLBOARDTYPE
   {
      TV_BILLBOARD_NOROTATION = 2,
      TV_BILLBOARD_YAXIS = 1,
      TV_BILLBOARD_FREEROTATION = 0
   }
   /// <summary>
   /// No member is 0, so a default CONST_TV_BLENDEX value matches none of these names.
   /// </summary>
   public enum CONST_TV_BLENDEX
   {
      TV_BLENDEX_ZERO = 1,
      TV_BLENDEX_INVSRCCOLOR = 4,
      TV_BLENDEX_INVDESTALPHA = 8,
      TV_BLENDEX_DESTALPHA = 7,
      TV_BLENDEX_INVSRCALPHA = 6,
      TV_BLENDEX_SRCCOLOR = 3,
      TV_BLENDEX_SRCALPHA = 5,
      TV_BLENDEX_ONE = 2
   }
}
