''' <summary>
''' Hosts the WebBrowser that frmsabt.btnchap prints factor.html from.
''' </summary>
Public Class frmpreview
End Class
