' Stand-in for Microsoft Office's Excel and Word interop types: only the members that
' AnaForm.OfficeGecmisiniTemizle calls. Office is not rebuilt; COM activation of the real
' applications fails on Mono before these are used, so they only have to compile and load.
Namespace Microsoft.Office.Interop.Excel
    Public Interface RecentFiles
        Property Maximum As Integer
    End Interface

    Public Interface Application
        ReadOnly Property RecentFiles As RecentFiles
        Sub Quit()
    End Interface
End Namespace

Namespace Microsoft.Office.Interop.Word
    Public Interface RecentFiles
        Property Maximum As Integer
    End Interface

    Public Interface _Application
        ReadOnly Property RecentFiles As RecentFiles
        Sub Quit()
    End Interface

    Public Interface Application
        Inherits _Application
    End Interface
End Namespace
