' Stand-in for the XML add-ons DallaNix uses with ICSharpCode.TextEditor (namespace
' ICSharpCode.TextEditor.Addons), written for DallaNix from its callers (frmRawXml.vb:50-51).
' Folding and formatting are not done by this editor, so both only mark what was chosen.
Imports ICSharpCode.TextEditor.Document

Namespace ICSharpCode.TextEditor.Addons

    Public Class XmlFoldingStrategy
        Implements IFoldingStrategy
    End Class

    Public Class XmlFormattingStrategy
        Implements IFormattingStrategy
    End Class

End Namespace
