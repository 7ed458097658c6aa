Partial Class dsIncomeStatement_Date

    Partial Class spRpt_CompanyInfoDataTable

    End Class

End Class
