Partial Class BradaViaDS
    Partial Class TScannerDataTable

    End Class

End Class
