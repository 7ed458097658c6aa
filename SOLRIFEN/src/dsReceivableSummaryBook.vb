Partial Class dsReceivableSummaryBook
    Partial Class spRpt_CompanyInfoDataTable

    End Class

End Class
