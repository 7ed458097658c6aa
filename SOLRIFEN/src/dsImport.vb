Partial Class dsImport
End Class
Namespace dsImportTableAdapters
End Namespace
