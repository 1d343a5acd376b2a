Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            UseWindowsThai()
        End Sub

        ''' <summary>
        ''' The code formats amounts with "฿" and times with "tt" and reads them back as th-TH does on
        ''' Windows. Mono's th-TH writes the baht as "THB" and has no AM/PM designators, so the
        ''' running th-TH culture gets Windows' values for these three.
        ''' </summary>
        Friend Shared Sub UseWindowsThai()
            If Globalization.CultureInfo.CurrentCulture.Name <> "th-TH" Then Return
            Dim th As Globalization.CultureInfo = CType(Globalization.CultureInfo.CurrentCulture.Clone(), Globalization.CultureInfo)
            th.NumberFormat.CurrencySymbol = "฿"
            th.DateTimeFormat.AMDesignator = "AM"
            th.DateTimeFormat.PMDesignator = "PM"
            Threading.Thread.CurrentThread.CurrentCulture = th
            Globalization.CultureInfo.DefaultThreadCurrentCulture = th
        End Sub
    End Class
End Namespace
