Imports System
Imports System.Math
Imports System.Convert

Imports System.Drawing.Printing

Imports System.Data.OleDb

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Strings

Imports System.Windows.Forms


Partial Module ChartRenderer
End Module
