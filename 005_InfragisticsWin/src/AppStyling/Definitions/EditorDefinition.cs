namespace Infragistics.Win.AppStyling.Definitions
{
    
    
        #region EditorDefinition Class

    /// <summary>
    /// A class that describes an editor, that is used in determining what types of editors an appstyling role supports.
    /// </summary>
    /// <seealso cref="RoleDefinition.SupportedEditorDefinitions"/>
    /// <seealso cref="EditorDefinition"/>
    /// <seealso cref="AppStyleSheet"/>
    [System.ComponentModel.TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
    public sealed class EditorDefinition
    {
        #region Private Vars

        private System.Type editorType;
        private string[] relatedRoles;

        #endregion //Private Vars	

        #region Constructors
                                                                
        /// <summary>
        /// A class that describes an editor, that is used in determining what types of editors an appstyling role supports.
        /// </summary>
        /// <param name="editorType">A type that must be derived from EmbeddableEditorBase, and must not be an abstract class</param>
        public EditorDefinition(System.Type editorType): this(editorType, null)
		{}
        
        /// <summary>
        /// A class that describes an editor, that is used in determining what types of editors an appstyling role supports.
        /// </summary>
        /// <param name="editorType">A type that must be derived from EmbeddableEditorBase, and must not be an abstract class</param>
        /// <param name="relatedRoles">A list of related roles</param>
        public EditorDefinition(System.Type editorType, string[] relatedRoles)
        {
            if (editorType == null)
            {
                // A null type fails here before the assignability test, which would otherwise be
                // asked about a null type.
                throw new System.ArgumentNullException();
            }
            // IsAssignableFrom also accepts EmbeddableEditorBase itself, so the abstract check
            // below is what rules out the base type along with any other abstract editor.
            if (!typeof(EmbeddableEditorBase).IsAssignableFrom(editorType))
            {
                // A type not derived from EmbeddableEditorBase, such as a plain control, is
                // rejected so EditorType always names an editor.
                throw new System.ArgumentException();
            }
            if (editorType.IsAbstract)
            {
                // Only concrete editor types pass, because an abstract one cannot be created.
                throw new System.ArgumentException();
            }

            this.editorType = editorType;
            // The array is stored as given, not copied, so later changes to the caller's array
            // show through RelatedRoles; null is allowed and is what the single-argument
            // constructor passes.
            this.relatedRoles = relatedRoles;
        }

        #endregion // Constructors

        #region Properties
        /// <summary>
        /// Gets the type of the editor
        /// that the related role will be linked to.
        /// </summary>        
        public System.Type EditorType
        {
            get
            {
                return this.editorType;
            }
        }

        /// <summary>
        /// The relatedRoles are a list of roles that are considered to be relevant to the editor.
        /// </summary>
        /// <remarks>This is a list of Roles that are considered to be relevant to the editor. If any of the related roles have a property value set from the Stylesheet,
        /// [and the property is a valid resolution mechanism] then this related role will be enlisted to be resolved in the lookaside structure. Also, If any of the related roles have 
        /// their Role.IsAllowedResolution set to true, then this related role will be enlisted in the lookaside structure.</remarks>
        public string[] RelatedRoles
        {
            get
            {
                return this.relatedRoles;
            }
            // The setter takes any value, including null or duplicate names, without the checks
            // the constructor applies to the editor type.
            set
            {
                this.relatedRoles = value;
            }
        }
        #endregion // Properties	

    }
    #endregion //EditorDefinition Class
}
