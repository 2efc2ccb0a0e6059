Imports System.Windows.Forms
Imports libcore.Vectors

''' <summary>
''' Builds a zonal lumen window for a candela matrix. The shared ZonalLumenTable method first checks
''' that the matrix and both angle vectors have elements. It then fills a six-column grid on a new
''' ZonalLumensTable form with one row per vertical angle and shows that form. If any input is
''' empty, it shows an information message instead.
''' </summary>
Public Class Evaluation
    'Must be rundided in with numerical intergration. But important.
    Sub New()
    End Sub
    Public Shared Sub ZonalLumenTable(c As Double(,), h As Double(), v As Double(), Optional tflux As Double = 1000)
        'Arguments: 
        '-> 'c' matrix cd * zonal argment 'h'
        '-> 'tflux' total intital lamp luminous flux
        '<- shows a table with zonal lumens
        'First check the exitence of the matrix and vectors compatibility
        If c.Length > 0 And h.Length > 0 And v.Length > 0 Then

            Dim zonalLumensForm As New ZonalLumensTable
            ' One slot per vertical angle; freshly allocated, every element is 0.
            Dim averageIntensities(v.Length - 1) As Double
            Dim maxIntensities(v.Length - 1) As Double

            With zonalLumensForm.ZonalLumensTable_DGV
                .ColumnCount = 6
                .Columns(0).HeaderCell.Value = "Average Intensity [cd]"
                .Columns(1).HeaderCell.Value = "Max Intensity [cd]"
                .Columns(2).HeaderCell.Value = "Min Intensity [cd]"
                .Columns(3).HeaderCell.Value = "Zonal Lumen [lm]"
                .Columns(4).HeaderCell.Value = "Luminous Flux [lm]"
                .Columns(5).HeaderCell.Value = "Fixt %"
                .RowTemplate.Height = v.Length
                .RowHeadersWidth = "50"
                .ColumnHeadersHeight = "20"
                ' This later assignment overrides the earlier one, so new rows get height 20.
                .RowTemplate.Height = "20"
                Dim i As Integer
                Dim row_i As Integer
                'Insert number rows in the DGV1
                For i = 0 To v.Length - 1
                    ' Rows.Add returns the new row's index, used to label its header with the
                    ' vertical angle, e.g. 45 becomes "45 °".
                    row_i = .Rows.Add
                    .Rows(row_i).HeaderCell.Value = v(i).ToString & " °"
                Next

                'Fill data in DGV1 columns
                For i = 0 To v.Length - 1
                    ' Indexing by i assumes the grid held no rows before the first loop, so row i
                    ' matches v(i); column 5 is never assigned.
                    .Rows(i).Cells(0).Value = averageIntensities(i)
                    .Rows(i).Cells(1).Value = maxIntensities(i)
                    .Rows(i).Cells(2).Value = 0.0 'min
                    .Rows(i).Cells(3).Value = 0.0
                    .Rows(i).Cells(4).Value = 0.0

                Next

            End With
            ' Show is modeless, so the method returns while the form stays open.
            zonalLumensForm.Show()
        Else
            ' Reached when c, h or v has zero elements.
            MsgBox("There is not opened intensity file(s)." & vbNewLine & _
                   "Please load one before use evaluation.", MsgBoxStyle.Information, "Information")
        End If

    End Sub


End Class
