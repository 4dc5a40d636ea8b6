''' <summary>
''' Runs a 4×4 sliding-tile puzzle on a form, keeping the board in grid as an order of tile numbers
''' 0 to 15 in which 15 marks the empty square. Button1 starts a game: InitGrid shuffles grid,
''' repairs an unsolvable order, reloads the tile bitmaps and repaints. Each left click becomes a
''' column and row, ValidMove finds which neighbour holds the blank, UpdateGrid slides the tile into
''' it, and GridSolved ends the game once the order is back to 0..15. The shared flag bSolved
''' decides whether Paint draws the whole solved picture or the 32-pixel tiles, and whether clicks
''' are handled.
''' </summary>
Public Class frmPzle
    Const gridSize As Integer = 16
    Const gridWidth As Integer = 4

    ''' <summary>
    ''' Pixel offset of the board's top-left corner; MouseClick subtracts these, while Paint repeats
    ''' the same numbers as literals, so both must change together.
    ''' </summary>
    Const nGridXOffset As Integer = 7
    Const nGridYOffset As Integer = 29

    ''' <summary>
    ''' ValidMove returns these to say where the blank lies relative to the clicked tile; they start
    ''' at 1 because 0 means no move.
    ''' </summary>
    Const canMoveUp As Integer = 1
    Const canMoveDown As Integer = 2
    Const canMoveLeft As Integer = 3
    Const canMoveRight As Integer = 4

    Dim bmpGrid As Bitmap
    Dim bmpSolvedGrid As Bitmap
    Dim bmpTile(16) As Bitmap

    ''' <summary>
    ''' grid(i) is the tile shown at position i, counted row by row, so column c and row r map to
    ''' r*4+c.
    ''' </summary>
    Dim grid(gridSize - 1) As Integer
    ''' <summary>
    ''' While True, Paint shows the solved picture and MouseClick ignores the board.
    ''' </summary>
    Dim bSolved As Boolean

    Private Sub frmPzle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Starting in solved order with bSolved set makes the first paint show the finished
        ' picture until Button1 starts a game.
        For i = 0 To gridSize - 1
            grid(i) = i
        Next
        InitBmps()

        bSolved = True
    End Sub

    Public Sub InitGrid()
        Dim i As Integer
        For i = 0 To gridSize - 1
            grid(i) = i
        Next
        ArrayShuffle(grid)
        If Not GridSolvable() Then
            ' Swapping two tiles flips the parity, making the puzzle solvable
            Dim nSwap As Integer = If(grid(0) = 15 Or grid(1) = 15, 2, 0)
            Dim nTmpTile As Integer = grid(nSwap)
            grid(nSwap) = grid(nSwap + 1)
            grid(nSwap + 1) = nTmpTile
        End If
        InitBmps()
        Invalidate()
    End Sub

    Public Sub InitBmps()
        ' Every call replaces all bitmaps, so the old ones are disposed first to release their
        ' resources.
        If bmpGrid IsNot Nothing Then bmpGrid.Dispose()
        If bmpSolvedGrid IsNot Nothing Then bmpSolvedGrid.Dispose()
        For Each bmpOld As Bitmap In bmpTile
            If bmpOld IsNot Nothing Then bmpOld.Dispose()
        Next
        bmpGrid = New Bitmap(My.Resources.v20pzlmixed)
        bmpSolvedGrid = New Bitmap(My.Resources.v20pzlsolved)
        ' Tile k is the 32×32 square at column k Mod 4 and row k \ 4 of the mixed image, e.g. tile
        ' 6 starts at (64, 32).
        bmpTile(0) = bmpGrid.Clone(New Rectangle(0, 0, 32, 32), bmpGrid.PixelFormat)
        bmpTile(1) = bmpGrid.Clone(New Rectangle(32, 0, 32, 32), bmpGrid.PixelFormat)
        bmpTile(2) = bmpGrid.Clone(New Rectangle(64, 0, 32, 32), bmpGrid.PixelFormat)
        bmpTile(3) = bmpGrid.Clone(New Rectangle(96, 0, 32, 32), bmpGrid.PixelFormat)
        bmpTile(4) = bmpGrid.Clone(New Rectangle(0, 32, 32, 32), bmpGrid.PixelFormat)
        bmpTile(5) = bmpGrid.Clone(New Rectangle(32, 32, 32, 32), bmpGrid.PixelFormat)
        bmpTile(6) = bmpGrid.Clone(New Rectangle(64, 32, 32, 32), bmpGrid.PixelFormat)
        bmpTile(7) = bmpGrid.Clone(New Rectangle(96, 32, 32, 32), bmpGrid.PixelFormat)
        bmpTile(8) = bmpGrid.Clone(New Rectangle(0, 64, 32, 32), bmpGrid.PixelFormat)
        bmpTile(9) = bmpGrid.Clone(New Rectangle(32, 64, 32, 32), bmpGrid.PixelFormat)
        bmpTile(10) = bmpGrid.Clone(New Rectangle(64, 64, 32, 32), bmpGrid.PixelFormat)
        bmpTile(11) = bmpGrid.Clone(New Rectangle(96, 64, 32, 32), bmpGrid.PixelFormat)
        bmpTile(12) = bmpGrid.Clone(New Rectangle(0, 96, 32, 32), bmpGrid.PixelFormat)
        bmpTile(13) = bmpGrid.Clone(New Rectangle(32, 96, 32, 32), bmpGrid.PixelFormat)
        bmpTile(14) = bmpGrid.Clone(New Rectangle(64, 96, 32, 32), bmpGrid.PixelFormat)
        bmpTile(15) = bmpGrid.Clone(New Rectangle(96, 96, 32, 32), bmpGrid.PixelFormat)
    End Sub

    ''' <summary>
    ''' arr is a reference to the caller's array, so the shuffle rearranges grid in place through
    ''' late binding.
    ''' </summary>
    Public Sub ArrayShuffle(ByVal arr As Object)
        Dim indexLow As Long = LBound(arr)
        Dim range As Long
        range = UBound(arr) - LBound(arr) + 1

        Dim rndindex As Long
        Dim tmp As Object

        Randomize()
        ' On each pass range equals i - indexLow + 1, so rndindex is drawn from indexLow..i; for
        ' grid the first pass picks among all 16 slots and the last between slots 0 and 1.
        For i As Long = UBound(arr) To LBound(arr) + 1 Step -1
            rndindex = indexLow + Int(Rnd() * range)
            tmp = arr(i)
            arr(i) = arr(rndindex)
            arr(rndindex) = tmp
            range = range - 1
        Next i
    End Sub

    Private Sub frmPzle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim xNext As Integer
        Dim yNext As Integer
        Dim i As Integer
        If bSolved Then
            e.Graphics.DrawImage(bmpSolvedGrid, New Point(7, 29))
        Else
            xNext = 7
            yNext = 29
            For i = 0 To gridSize - 1
                e.Graphics.DrawImage(bmpTile(grid(i)), New Point(xNext, yNext))
                xNext += 32
                ' After four 32-pixel tiles the x offset reaches 128, so drawing wraps to the next
                ' row.
                If xNext - 7 = 128 Then
                    xNext = 7
                    yNext += 32
                End If
            Next
        End If
    End Sub

    Private Sub Form1_MouseClick(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick

        Dim xNCol As Integer
        Dim yNRow As Integer
        Dim nMove As Integer
        If e.Button = MouseButtons.Left Then

            If Not bSolved Then
                ' Int floors, so a click left of or above the board gives -1 instead of 0; e.g.
                ' X=100, Y=90 gives 93/32 and 61/32, column 2, row 1.
                xNCol = Int((e.X - nGridXOffset) / 32)
                yNRow = Int((e.Y - nGridYOffset) / 32)

                Trace.WriteLine(String.Format("Col {0} Row {1}", xNCol, yNRow))
                ' Out-of-board clicks are rejected before any grid index is formed.
                If yNRow < 0 Or yNRow > 3 Or xNCol < 0 Or xNCol > 3 Then
                    Trace.WriteLine("Invalid position")
                Else
                    nMove = ValidMove(xNCol, yNRow)
                    If nMove > 0 Then
                        Trace.WriteLine("Valid move")
                        UpdateGrid(xNCol, yNRow, nMove)
                        If GridSolved() Then
                            bSolved = True
                            Trace.Write("SOLVED!")
                        End If
                        Invalidate()
                    Else
                        Trace.WriteLine("Invalid move")
                    End If

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Moves the tile at nCol, nRow into the neighbour named by nMove and leaves 15 where it was;
    ''' ValidMove must already have confirmed that neighbour exists and is blank.
    ''' </summary>
    Private Sub UpdateGrid(ByVal nCol As Integer, ByVal nRow As Integer, ByVal nMove As Integer)
        Dim n As Integer

        n = (nRow * 4) + nCol
        Select Case nMove
            Case canMoveUp
                grid(n - 4) = grid(n)
                grid(n) = 15
            Case canMoveDown
                grid(n + 4) = grid(n)
                grid(n) = 15
            Case canMoveLeft
                grid(n - 1) = grid(n)
                grid(n) = 15
            Case canMoveRight
                grid(n + 1) = grid(n)
                grid(n) = 15
        End Select
    End Sub

    Private Function ValidMove(ByVal nCol As Integer, ByVal nRow As Integer) As Integer
        Dim n As Integer
        Trace.WriteLine("UpdateGrid")

        n = (nRow * 4) + nCol
        ' A neighbour is checked only if it exists, keeping indexes within 0..15; the first blank
        ' found decides the direction.
        If nRow > 0 Then
            If grid(n - 4) = 15 Then
                Return canMoveUp
            End If
        End If

        If nRow < 3 Then
            If grid(n + 4) = 15 Then
                Return canMoveDown
            End If
        End If

        If nCol > 0 Then
            If grid(n - 1) = 15 Then
                Return canMoveLeft
            End If
        End If

        If nCol < 3 Then
            If grid(n + 1) = 15 Then
                Return canMoveRight
            End If
        End If

        ' False converts to 0 here, the no-move value tested in MouseClick.
        Return False
    End Function

    Private Function GridSolved() As Boolean
        Dim i As Integer
        For i = 0 To gridSize - 1
            If i <> grid(i) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Adds inversions among numbered tiles to the blank's row from the top; solved order gives 0 +
    ''' 3, odd, and every slide keeps this sum's parity, so only odd sums can be solved.
    ''' </summary>
    Private Function GridSolvable() As Boolean
        Dim nInversions As Integer = 0
        Dim nBlankRow As Integer = 0
        For i As Integer = 0 To gridSize - 1
            If grid(i) = 15 Then
                nBlankRow = i \ gridWidth
            Else
                For j As Integer = i + 1 To gridSize - 1
                    If grid(j) <> 15 And grid(j) < grid(i) Then nInversions += 1
                Next
            End If
        Next
        Return (nInversions + nBlankRow) Mod 2 = 1
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing the flag before shuffling lets Paint draw tiles and MouseClick accept moves.
        bSolved = False
        InitGrid()
    End Sub
End Class
