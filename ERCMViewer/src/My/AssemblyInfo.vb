' The version the About box and the feedback form show: the latest in Version Notes (PatchNotesForm).
' The About box also reads the copyright, for which the project holds no text, so none is given.
<Assembly: System.Reflection.AssemblyVersion("5.28.2")>
' The Translate resources' own language, which the language choice at start offers.
<Assembly: System.Resources.NeutralResourcesLanguage("en")>
