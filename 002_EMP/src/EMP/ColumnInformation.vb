Namespace EMP
''' <summary>
''' One column of a TabularReport: the DataView field it prints, its share of the page width
''' (the weights of all columns are added up), its alignment and the font of its cells.
''' </summary>
Public Class ColumnInformation
    Public Field As String
    Public WidthWeight As Integer
    Public Alignment As StringAlignment
    Public DetailFont As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)

    Public Sub New(ByVal strField As String, ByVal intWidthWeight As Integer, ByVal align As StringAlignment)
        Field = strField
        WidthWeight = intWidthWeight
        Alignment = align
    End Sub
End Class
End Namespace
