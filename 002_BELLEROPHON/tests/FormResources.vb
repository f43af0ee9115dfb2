Imports System.ComponentModel
Imports System.Resources
Imports System.Windows.Forms

' The screens' resources (placeholder images, icons, image lists, texts) and My.Resources' scripts
' embed so that Mono reads them back, each under the class that asks for it.
Public Class FormResources
    <Fact>
    Public Sub EveryScreensResourcesReadBackUnderMono()
        Dim asm = GetType(frmBellerophonLog).Assembly
        Dim unread As New List(Of String)
        Dim screens = asm.GetTypes().Where(Function(t) GetType(Control).IsAssignableFrom(t) AndAlso asm.GetManifestResourceInfo(t.FullName & ".resources") IsNot Nothing).ToList()
        Assert.True(screens.Count > 100)
        For Each t In screens
            Dim rm As New ComponentResourceManager(t)
            For Each entry As DictionaryEntry In rm.GetResourceSet(Globalization.CultureInfo.InvariantCulture, True, True)
                If entry.Value Is Nothing Then unread.Add(t.Name & "." & entry.Key.ToString)
            Next
        Next
        Assert.Empty(unread)
        Assert.NotNull(New ComponentResourceManager(GetType(frmBellerophonLog)).GetObject("$this.Icon"))
        Assert.Contains("CREATE DATABASE", My.Resources.CreateDB)
    End Sub
End Class
