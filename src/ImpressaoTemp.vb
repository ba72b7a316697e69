''' <summary>
''' What the label print dialogs share: temp2.xml read as frmImpArqExcel reads it, and their
''' flexGrid laid out as frmPainelImpressao reads it.
''' </summary>
Module ImpressaoTemp

    ''' <summary>temp2.xml; without it the program closes, as frmImpArqExcel's leTemporario does.</summary>
    Friend Function LerTemp2() As DataSet
        Dim ds As New DataSet
        Try
            ds.ReadXml(Application.StartupPath & "\temp2.xml")
        Catch ex As System.IO.FileNotFoundException
            Dim err As String = "Unable to open the temporary file. This program will be closed."
            MsgBox(err, MsgBoxStyle.Critical, "Error")
            FlagEtiquetaNova = False
            End
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Header row 0 and the columns frmPainelImpressao reads: the number of labels, the barcode and,
    ''' only with free text, the text.
    ''' </summary>
    Friend Sub MontaGrid(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal flg_TextoLivre As Boolean)
        With grid
            .Rows.Count = 1
            If flg_TextoLivre = True Then
                .Cols.Count = 3
                .Cols(2).Name = "Text"
            Else
                .Cols.Count = 2
            End If
            .Cols(0).Name = "Labels"
            .Cols(1).Name = "Barcode"
            For intLoop As Integer = 0 To .Cols.Count - 1
                .Cols(intLoop).DataType = GetType(String)
                .Item(0, intLoop) = .Cols(intLoop).Name
            Next intLoop
        End With
    End Sub
End Module
