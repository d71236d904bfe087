' Stand-in for the IdSharp tagging library, built on TagLibSharp: namespaces the program imports
' but of which it calls nothing yet. A namespace exists in an assembly only through a type in it
' (an empty Namespace block leaves the importer with warning BC40056); a Friend class is enough.
Namespace IdSharp.AudioInfo
    Friend Class NamespaceMarker
    End Class
End Namespace

Namespace IdSharp.Tagging.ID3v2.FrameClasses
    Friend Class NamespaceMarker
    End Class
End Namespace
