' The program's configuration module: the common file dialog the screens share.
Option Strict Off
Option Explicit On

Module CR77LibConfig

    Public oCmdDialog As New VBLibrary.VB6CommonDialog

End Module
