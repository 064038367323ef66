Namespace My

    Partial Friend Class MyApplication

        ' PDFsharp's core build finds no font by itself: the presentations and reports get theirs
        ' from the resolver, set once before any form draws a PDF.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Global.Perfect_Agent_Plus.PdfFontResolver.Register()
        End Sub
    End Class
End Namespace
