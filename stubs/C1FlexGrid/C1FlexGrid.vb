' Stand-in for ComponentOne's C1.Win.C1FlexGrid grid (C1FlexGrid, CellStyleCollection, TextAlignEnum):
' only the members the program calls. Row 0 is the fixed header row, shown as the column captions;
' rows 1 and on are the rows of a DataGridView that fills the control, so the user can type in them.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.CompilerServices

Namespace C1.Win.C1FlexGrid

    Public Enum TextAlignEnum
        LeftTop
        LeftCenter
        LeftBottom
        CenterTop
        CenterCenter
        CenterBottom
        RightTop
        RightCenter
        RightBottom
    End Enum

    ''' <summary>The grid's styles as the designer writes them (a style definition string).</summary>
    Public Class CellStyleCollection
        Public ReadOnly Definicao As String
        Public Sub New(definicao As String)
            Me.Definicao = definicao
        End Sub
    End Class

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly Grade As New DataGridView
        Private ReadOnly mRows As RowCollection
        Private ReadOnly mCols As ColumnCollection
        Private mColumnInfo As String = ""
        Private mFixas As Integer = 1

        Public Sub New()
            Grade.Dock = DockStyle.Fill
            Grade.AllowUserToAddRows = False
            Grade.AllowUserToDeleteRows = False
            Grade.AllowUserToResizeRows = False
            Grade.RowHeadersVisible = False
            Grade.SelectionMode = DataGridViewSelectionMode.CellSelect
            Controls.Add(Grade)
            mRows = New RowCollection(Me)
            mCols = New ColumnCollection(Me)
            ' The component's defaults: 10 columns and 50 rows, the first of each fixed.
            mCols.Count = 10
            mRows.Count = 50
        End Sub

        Public ReadOnly Property Rows As RowCollection
            Get
                Return mRows
            End Get
        End Property

        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return mCols
            End Get
        End Property

        ''' <summary>
        ''' The definition is only stored and never changes how cells look, whereas C1FlexGrid
        ''' builds its cell styles from it.
        ''' </summary>
        Public Property Styles As CellStyleCollection

        ''' <summary>"count,fixed,...,Columns:...": the column count and the number of fixed (read-only) columns.</summary>
        Public Property ColumnInfo As String
            Get
                Return mColumnInfo
            End Get
            Set(value As String)
                mColumnInfo = value
                ' Only the first two fields are read, and the per-column settings after Columns:
                ' are ignored, though C1FlexGrid applies them.
                Dim partes() As String = value.Split(","c)
                mFixas = CInt(partes(1))
                mCols.Count = CInt(partes(0))
            End Set
        End Property

        ''' <summary>Row 0 holds the column captions; other rows the cell values.</summary>
        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                If row = 0 Then Return Grade.Columns(col).HeaderText
                Return Grade.Rows(row - 1).Cells(col).Value
            End Get
            Set(value As Object)
                If row = 0 Then
                    Grade.Columns(col).HeaderText = CStr(value)
                    Return
                End If
                Dim tipo As Type = mCols(col).DataType
                If tipo IsNot Nothing AndAlso value IsNot Nothing AndAlso Not IsDBNull(value) Then
                    value = Conversions.ChangeType(value, tipo)
                End If
                Grade.Rows(row - 1).Cells(col).Value = value
            End Set
        End Property

        Public Function GetData(row As Integer, col As Integer) As Object
            Return Item(row, col)
        End Function

        ''' <summary>
        ''' Always True: a value that does not convert to the column's DataType throws from
        ''' ChangeType instead, where C1FlexGrid's SetData returns False.
        ''' </summary>
        Public Function SetData(row As Integer, col As Integer, value As Object) As Boolean
            Item(row, col) = value
            Return True
        End Function

        Public Sub RemoveItem(row As Integer)
            mRows.Remove(row)
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            Grade.BackgroundColor = BackColor
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Class RowCollection
            Private ReadOnly mGrid As C1FlexGrid
            Friend Sub New(grid As C1FlexGrid)
                mGrid = grid
            End Sub

            ''' <summary>Rows including the header row 0.</summary>
            Public Property Count As Integer
                Get
                    ' Never below 1, since the header row is the DataGridView's column header,
                    ' unlike C1FlexGrid, where Count can be 0.
                    Return mGrid.Grade.Rows.Count + 1
                End Get
                Set(value As Integer)
                    Dim linhas As DataGridViewRowCollection = mGrid.Grade.Rows
                    While linhas.Count > Math.Max(0, value - 1)
                        linhas.RemoveAt(linhas.Count - 1)
                    End While
                    If value - 1 > linhas.Count Then linhas.Add(value - 1 - linhas.Count)
                End Set
            End Property

            ''' <summary>
            ''' A new Row on each call, with a fixed index, so a Row kept while an earlier row is
            ''' removed then reads the next row; C1FlexGrid's Row objects follow their row.
            ''' </summary>
            Default Public ReadOnly Property Item(index As Integer) As Row
                Get
                    Return New Row(mGrid, index)
                End Get
            End Property

            ''' <summary>Appends an empty row.</summary>
            Public Function Add() As Row
                mGrid.Grade.Rows.Add()
                Return New Row(mGrid, Count - 1)
            End Function

            Public Sub Remove(index As Integer)
                mGrid.Grade.Rows.RemoveAt(index - 1)
            End Sub
        End Class

        Public Class Row
            Private ReadOnly mGrid As C1FlexGrid
            Public ReadOnly Index As Integer
            Friend Sub New(grid As C1FlexGrid, index As Integer)
                mGrid = grid
                Me.Index = index
            End Sub

            Default Public Property Item(col As Integer) As Object
                Get
                    Return mGrid(Index, col)
                End Get
                Set(value As Object)
                    mGrid(Index, col) = value
                End Set
            End Property
        End Class

        Public Class ColumnCollection
            Private ReadOnly mGrid As C1FlexGrid
            Private ReadOnly mLista As New List(Of Column)
            Friend Sub New(grid As C1FlexGrid)
                mGrid = grid
            End Sub

            Public Property Count As Integer
                Get
                    Return mLista.Count
                End Get
                Set(value As Integer)
                    Dim colunas As DataGridViewColumnCollection = mGrid.Grade.Columns
                    While mLista.Count > value
                        mLista.RemoveAt(mLista.Count - 1)
                        colunas.RemoveAt(colunas.Count - 1)
                    End While
                    While mLista.Count < value
                        Dim c As New DataGridViewTextBoxColumn
                        ' A header click never sorts here, while C1FlexGrid sorts on a clicked
                        ' column by default.
                        c.SortMode = DataGridViewColumnSortMode.NotSortable
                        colunas.Add(c)
                        mLista.Add(New Column(c))
                    End While
                    For i As Integer = 0 To colunas.Count - 1
                        ' Fixed columns are read-only and shaded but still scroll sideways with
                        ' the rest, unlike C1FlexGrid, which keeps them in view.
                        colunas(i).ReadOnly = i < mGrid.mFixas
                        colunas(i).DefaultCellStyle.BackColor = If(i < mGrid.mFixas, SystemColors.Control, Color.Empty)
                    Next
                End Set
            End Property

            Default Public ReadOnly Property Item(index As Integer) As Column
                Get
                    Return mLista(index)
                End Get
            End Property
        End Class

        Public Class Column
            Private ReadOnly mCol As DataGridViewColumn
            Private mAlign As TextAlignEnum = TextAlignEnum.LeftCenter
            Friend Sub New(col As DataGridViewColumn)
                mCol = col
            End Sub

            Public Property Name As String
                Get
                    Return mCol.Name
                End Get
                Set(value As String)
                    mCol.Name = value
                End Set
            End Property

            ''' <summary>The text of the header row 0.</summary>
            Public Property Caption As String
                Get
                    Return mCol.HeaderText
                End Get
                Set(value As String)
                    mCol.HeaderText = value
                End Set
            End Property

            ''' <summary>Values written to the column are converted to this type.</summary>
            Public Property DataType As Type
                Get
                    Return mCol.ValueType
                End Get
                Set(value As Type)
                    mCol.ValueType = value
                End Set
            End Property

            Public Property Width As Integer
                Get
                    Return mCol.Width
                End Get
                Set(value As Integer)
                    mCol.Width = value
                End Set
            End Property

            Public Property TextAlign As TextAlignEnum
                Get
                    Return mAlign
                End Get
                Set(value As TextAlignEnum)
                    mAlign = value
                    ' DataGridViewContentAlignment: TopLeft 1, TopCenter 2, TopRight 4, MiddleLeft 16 ... BottomRight 1024.
                    Dim vertical As Integer = value Mod 3
                    Dim horizontal As Integer = value \ 3
                    mCol.DefaultCellStyle.Alignment = CType((1 << horizontal) << (4 * vertical), DataGridViewContentAlignment)
                End Set
            End Property
        End Class

    End Class

End Namespace
