using System;

namespace TV3DemoPlugin.Plugins
{
    /// <summary>
    /// Interface of the PlugIn system.
    /// </summary>
    public interface ITV3DemoPlugin
    {
        /// <summary>
        /// Determines the complete status of a plugin
        /// </summary>
        Boolean PluginComplete { get; }

        /// <summary>
        /// Returns the name of the plugin
        /// </summary>
        String PluginName { get; }

        /// <summary>
        /// Determines whether the plugin is configurable
        /// </summary>
        Boolean PluginConfigurable { get; }

        /// <summary>
        /// Init, called immediately after the Managed TV Engine is setup
        /// </summary>
        /// <param name="TVCore">Reference to the TVCore struct</param>
        /// <returns>True if init succeeded</returns>
        Boolean Init(ref Core TVCore);

        /// <summary>
        /// Called when the engine shuts down
        /// </summary>
        /// <param name="TVCore">Reference to the TVCore struct</param>
        /// <returns>True if cleanup succeedd</returns>
        Boolean Cleanup(ref Core TVCore);

        /// <summary>
        /// Called immediately before any rendering takes place
        /// </summary>
        /// <param name="TVCore">Reference to the TVCore struct</param>
        void OnPreRender(ref Core TVCore);

        /// <summary>
        /// Called during the render cycle
        /// </summary>
        /// <param name="TVCore">Reference to the TVCore struct</param>
        void OnRender(ref Core TVCore);

        /// <summary>
        /// Called after the rendering has finished.
        /// </summary>
        /// <param name="TVCore">Reference to the TVCore struct</param>
        void OnPostRender(ref Core TVCore);

        /// <summary>
        /// Called when the plugin is to be configured
        /// </summary>
        /// <param name="TVCore">Reference to the TVCore struct</param>
        void OnConfigure(ref Core TVCore);
    }
}
