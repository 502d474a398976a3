Imports System.Math
Imports System.Windows.Forms.VisualStyles.VisualStyleElement


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


End Class
