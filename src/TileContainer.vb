''' <summary>
''' Holds a vertical stack of StatusTile controls, created by AddTile and removed and disposed by
''' ClearTiles. A left press on a tile raises ItemSelected; OnTileSelected finds that tile by the
''' marker in its Tag, clears it and calls LayoutTiles, which expands it to its GraphOffset height
''' and collapses the rest to 36-pixel rows with 2-pixel gaps. AddTile places nothing, so tiles
''' stack only after LayoutTiles runs.
''' </summary>
Public NotInheritable Class TileContainer

    ''' <summary>
    ''' Starts empty, so GetUpperBound(0) is -1 and the loops in ClearTiles and LayoutTiles run zero
    ''' times.
    ''' </summary>
    Private tiles() As StatusTile = New StatusTile() {}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Function GetTileCount() As Object
        Return tiles.Length
    End Function

    Public Sub ClearTiles()
        For index As Integer = 0 To tiles.GetUpperBound(0)
            Me.Controls.Remove(tiles(index))
            tiles(index).Dispose()
        Next
        tiles = New StatusTile() {}
    End Sub

    Public Sub AddTile(ByVal title As String, ByVal value As String, ByVal unit As String, ByVal graphValues As Single())
        ' Grows the array by one per call; from empty, the upper bound goes from -1 to 0.
        ReDim Preserve Me.tiles(Me.tiles.GetUpperBound(0) + 1)
        Dim last As Integer = Me.tiles.GetUpperBound(0)
        Me.tiles(last) = New StatusTile
        Me.tiles(last).Width = Me.Width
        Me.tiles(last).BackColor = Me.BackColor
        Me.tiles(last).Title(title)
        Me.tiles(last).Value(value)
        Me.tiles(last).Unit(unit)
        Me.tiles(last).SetGraphValues(graphValues)
        Me.Controls.Add(Me.tiles(last))
        AddHandler Me.tiles(last).ItemSelected, AddressOf OnTileSelected
    End Sub

    Private Sub OnTileSelected()
        For index As Integer = 0 To Me.tiles.GetUpperBound(0)
            ' Clearing the marker here keeps at most one tile marked; the loop stops at the first
            ' match.
            If Me.tiles(index).Tag = StringResources.GetString(2086038467) Then
                Me.tiles(index).Tag = String.Empty
                Me.LayoutTiles(index)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Three tiles, selectedIndex 1 and offset 150 give tops 0, 38 and 190; an index outside the
    ''' array collapses every tile.
    ''' </summary>
    Public Sub LayoutTiles(ByVal selectedIndex As Integer)
        Dim top As Integer = 0
        For index As Integer = 0 To Me.tiles.GetUpperBound(0)
            If index = selectedIndex Then
                Me.tiles(index).SetState(StatusTile.TileState.Pressed)
                Me.tiles(index).Bounds = New Rectangle(0, top, Me.Width, Me.tiles(index).GraphOffset())
                top += Me.tiles(index).GraphOffset() + 2
            Else
                Me.tiles(index).Bounds = New Rectangle(0, top, Me.Width, 36)
                ' Only a pressed tile is reset, so the other tiles keep their hover or normal
                ' state.
                If Me.tiles(index).GetState() = StatusTile.TileState.Pressed Then Me.tiles(index).SetState(StatusTile.TileState.Normal)
                top += 36 + 2
            End If
        Next
    End Sub
End Class
