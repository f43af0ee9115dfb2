' Stand-in for the DevExpress control library (not to be had here): each control is built on the
' nearest Windows Forms control so that it shows and holds data. One folder per namespace.
Namespace DevExpress
End Namespace
