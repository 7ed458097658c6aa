Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports DataAccessTier
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports SMcommon.Utils
Partial Public Class frmExport2

    'BEGIN CODE******************************************************************************************************************************
    ''' <summary>
    ''' Stays Nothing when no default store is set, because it is only assigned inside the store
    ''' check.
    ''' </summary>

    Private Sub frmExport2_Load(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles MyBase.Load

        'BEGIN REGION FOR LAYOUT AND LANGUAGE*******************************************************************************************
        mFillTitleControl(Me, mStrLang)
        'END REGION FOR LAYOUT AND LANGUAGE*********************************************************************************************

        'BEGIN REGION FILL STORE DEFAULT*************************************************************************************************
        If mStoreID <> String.Empty Then
            Me.lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Appending String.Empty makes the comparison work on a string even when Value is
            ' Nothing.
            If ConfigBus.GetItemByKey(CFGR.AutoSignExportDataEntry).Value & String.Empty = CFVL.CFValueTY Then
                strExportTypeSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else : strExportTypeSign = String.Empty
            End If
        End If

        'END REGION FILL STORE DEFAULT*************************************************************************************************
        'BEGIN REGION DEFINE MONTH AND YEAR********************************************************************************************
        SetupGrid()
        SetupCommand()
        AddHandlerGrid()
        ' year and month must be set before the form loads: month 1 to 12, year 1 to 9999, or New
        ' Date throws. Example: year 2024, month 3 gives 1 March 2024.
        Me.dtpMonth.Value = New Date(year, month, 1)
        Me.cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        Me.cMenuShortKey.Opacity = 0
        addItems(DataCollection, DataCollectionByName)
        'END REGION DEFINE MONTH AND YEAR**********************************************************************************************
    End Sub

    'END REGION ******************************************************************************************************************************
End Class
