Partial Class dsSync

    Partial Class ImgInfoDataTable

    End Class

    Partial Class ImgInfoRow

    End Class

End Class
