' Stand-in for Excel's interop types (Microsoft.Office.Interop.Excel), which no served NuGet
' package holds: only Global and GlobalClass, as UpgradeSupport names them. It drives no Excel.
Namespace Global.Microsoft.Office.Interop.Excel
    Public Interface [Global]
    End Interface

    Public Class GlobalClass
        Implements [Global]
    End Class
End Namespace
