/*
 * Holds compile-time string constants naming this assembly, its product and its resource base, and
 * a single shared resource customizer object. Every name built from AssemblyPrefix is concatenated
 * at compile time, so it stays a constant usable in attributes.
 */
using System;

namespace Infragistics.Win.AppStyling.RunTime
{    
    internal class AssemblyRef
    {
        #region BaseResourceName

        /// <summary>
        /// Base name for looking up this assembly's localized string resources.
        /// </summary>
        internal const string BaseResourceName = "Infragistics.Win.AppStyling.RunTime.strings";

        #endregion BaseResourceName

        #region AssemblyPrefix

        private const string AssemblyPrefix = "Infragistics4";

        #endregion AssemblyPrefix

        #region Assemblies

        #region Design

        /// <summary>
        /// Full display name with version, culture and public key token, usable to load the design
        /// assembly by name.
        /// </summary>
        public const string Design = AssemblyPrefix + ".Win.v18.2.Design" +
            ", Version=18.2.20182.429" +
            ", Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb";
      
		#endregion // Design

        #endregion // Assemblies

        #region AssemblyName

        internal const string AssemblyName = AssemblyPrefix + ".Win.AppStylistSupport.v18.2";

        #endregion AssemblyName

        #region AssemblyProduct

        internal const string AssemblyProduct = AssemblyPrefix + ".Win.AppStylistSupport";

        #endregion AssemblyProduct

        #region AssemblyDescriptionBase

        internal const string AssemblyDescriptionBase = "Infragistics AppStylistSupport Control class library";

        #endregion AssemblyDescriptionBase

        #region Configuration

        internal const string Configuration = "Release";

        #endregion Configuration

        #region ProductTitleSuffix

        /// <summary>
        /// Empty, so appending it leaves a product title unchanged.
        /// </summary>
        internal const string ProductTitleSuffix = "";

        #endregion // ProductTitleSuffix
    }

    internal class ResourceCustomizerLocator
    {
        /// <summary>
        /// One static instance shared by all callers; readonly fixes the reference, not the
        /// object's state.
        /// </summary>
        internal static readonly Infragistics.Shared.ResourceCustomizer Customizer = new Infragistics.Shared.ResourceCustomizer();
        
    }
}
