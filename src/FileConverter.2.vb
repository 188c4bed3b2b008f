Imports System.Windows.Forms
Imports System.Management
Imports System.CodeDom.Compiler
Imports CodeVendor.Controls
Imports cli_uretypes
Imports CalnoLio.Functions
Imports System.IO.Path
Imports DevIL
Imports CalnoLio.C_Structs

Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form

End Class
