''' <summary>
''' Holds the shared theme and language engine that controls read when they load.
''' </summary>
Module MainModule

Public atheme As Theme = New Theme

Public lng As TPMGR.Localization.LanguageEngine = New TPMGR.Localization.LanguageEngine("", "")

End Module
