' Windows Form carrying two public frmBellerophon references that callers can assign and read.
Imports System.Drawing.Imaging
Public Class frmMapAnal
    Inherits System.Windows.Forms.Form
#Region " Codice generato da Progettazione Windows Form "
	Public myDad As frmBellerophon
	Public myMum As frmBellerophon
#End Region

End Class
