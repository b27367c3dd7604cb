' Saves a DataGridView's column widths and display order to an XML file beside the application,
' and restores them later. The file name is built from the assembly name, the grid's parent name
' and the grid's name. SaveColInfo copies each column's values into a ColWidths object and
' serializes it; SetColInfo deserializes that object and applies the entries by column index. Both
' return 0 on success and -1 when an exception is caught.
Option Explicit On
Option Strict On

Public Module basDataGridView

    ''' <summary>
    ''' Holds two parallel arrays indexed by column position. The fields are public so XmlSerializer
    ''' can write and read them.
    ''' </summary>
    Public Class ColWidths
        Public Widths() As Integer
        Public DisplayIndex() As Integer
    End Class

    '================================================================================
    Public Function SetColInfo( _
      ByVal objDgv As DataGridView _
    ) As Integer

        '------------------------------------------------------------------------------
        '機能：対象のColumns.Widthsを読み込む
        '
        '【制限】
        '（１）Modelは考慮していない
        '
        '引数：ByVal objDgv    As DataGridView    ：対象DataGridView
        '
        '戻値：0 = Success, -1 = Failure
        '------------------------------------------------------------------------------

        ' 終了コード
        SetColInfo = 0
        Dim wsr As System.IO.StreamReader = Nothing

        Try

            Dim wcolWidths As ColWidths
            Dim wxmls As System.Xml.Serialization.XmlSerializer
            Dim wstrFileName As String
            Dim wintIx As Integer

            ' This path must be built exactly as in SaveColInfo. For example, assembly "App", form
            ' "Form1" and grid "dgv1" give App_Form1_dgv1.xml.
            wstrFileName = basNetKyoutuu.Get_AppPath() & "\" & _
                My.Application.Info.AssemblyName & _
                "_" & objDgv.Parent.Name & _
                "_" & objDgv.Name & _
                ".xml"

            ' When no settings have been saved yet, the function returns 0 and the grid keeps its
            ' current layout.
            If IO.File.Exists(wstrFileName) = False Then
                Exit Function
            End If

            wsr = New System.IO.StreamReader(wstrFileName, System.Text.Encoding.Default)
            wxmls = New System.Xml.Serialization.XmlSerializer(GetType(ColWidths))
            wcolWidths = New ColWidths

            wcolWidths = CType(wxmls.Deserialize(wsr), ColWidths)

            ' The loop is driven by the grid's current column count. If the file holds fewer
            ' entries, the indexing throws and the result is -1, while the columns already visited
            ' keep their new values.
            For wintIx = 0 To objDgv.Columns.Count - 1
                objDgv.Columns(wintIx).Width = wcolWidths.Widths(wintIx)
                objDgv.Columns(wintIx).DisplayIndex = wcolWidths.DisplayIndex(wintIx)
            Next

        Catch ex As Exception
            SetColInfo = -1
        Finally
            ' This runs on the early exit too, where wsr is still Nothing.
            If wsr IsNot Nothing Then wsr.Close()
        End Try

    End Function

    Public Function SaveColInfo( _
      ByVal objDgv As DataGridView _
    ) As Integer

        '------------------------------------------------------------------------------
        '機能：対象のColumns.Widthsを保存する
        '
        '【制限】
        '（１）Modelは考慮していない
        '
        '引数：ByVal objDgv    As DataGridView    ：対象DataGridView
        '
        '戻値：0 = Success, -1 = Failure
        '------------------------------------------------------------------------------

        ' 終了コード
        SaveColInfo = 0

        Try

            Dim wstrFileName As String
            Dim wintIx As Integer
            Dim wcolWidths As ColWidths
            Dim wfs As System.IO.FileStream
            Dim wxmls As System.Xml.Serialization.XmlSerializer

            wstrFileName = basNetKyoutuu.Get_AppPath() & "\" & _
                My.Application.Info.AssemblyName & _
                "_" & objDgv.Parent.Name & _
                "_" & objDgv.Name & _
                ".xml"

            wcolWidths = New ColWidths

            ' With zero columns this becomes ReDim (-1), an empty array, so an empty list is
            ' saved.
            ReDim wcolWidths.Widths(objDgv.Columns.Count - 1)
            ReDim wcolWidths.DisplayIndex(objDgv.Columns.Count - 1)

            For wintIx = 0 To objDgv.Columns.Count - 1
                wcolWidths.Widths(wintIx) = objDgv.Columns(wintIx).Width
                wcolWidths.DisplayIndex(wintIx) = objDgv.Columns(wintIx).DisplayIndex
            Next

            wxmls = New System.Xml.Serialization.XmlSerializer(GetType(ColWidths))
            ' FileMode.Create replaces any earlier file of the same name.
            wfs = New System.IO.FileStream(wstrFileName, IO.FileMode.Create)
            wxmls.Serialize(wfs, wcolWidths)
            wfs.Close()

        Catch ex As Exception
            SaveColInfo = -1
        End Try

    End Function

End Module
