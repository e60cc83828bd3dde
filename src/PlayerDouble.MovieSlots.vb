' Copies the first rows of the movie grid into nine numbered text-slot pairs inside the embedded
' Flash movie. In each pair, atxtN takes a row's column 0 and ttxtN takes its column 1. Each
' routine writes all eighteen variables in one fixed pass from slot 1 to slot 9, so whichever
' routine runs last decides the whole display. The digit in a routine's name is how many leading
' rows it reads, and every slot above that count is set to an empty string. The grid is only read,
' never changed, and the only state the routines share is the set of Flash variables they
' overwrite.
Imports WMPLib
Imports System.Management
Imports CoreAudio
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

#Region "小閃電特效"
    ''' <summary>
    ''' Fills all nine slots from grid rows 0 through 8 and blanks none. The grid needs at least
    ''' nine rows, because the DataGridView indexer takes (column, row) and throws
    ''' ArgumentOutOfRangeException for a missing row. Since the calls run in order, the slots
    ''' written before the failing row keep their new text and the later slots keep their old text.
    ''' </summary>
    Public Sub Mslider()
        ' Slot N always takes row N-1, with column 0 going to the atxt variable and column 1 to
        ' the ttxt variable of the same slot. The cell value is an Object handed to a String
        ' parameter, so it relies on implicit conversion.
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        ' Each following pair moves one row down the grid, so slot 2 reads row 1, slot 3 reads row
        ' 2, and so on.
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        AxShockwaveFlash1.SetVariable("atxt3.text", dgvMovieList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvMovieList.Item(1, 2).Value)

        AxShockwaveFlash1.SetVariable("atxt4.text", dgvMovieList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvMovieList.Item(1, 3).Value)

        AxShockwaveFlash1.SetVariable("atxt5.text", dgvMovieList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvMovieList.Item(1, 4).Value)

        AxShockwaveFlash1.SetVariable("atxt6.text", dgvMovieList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvMovieList.Item(1, 5).Value)

        AxShockwaveFlash1.SetVariable("atxt7.text", dgvMovieList.Item(0, 6).Value)
        AxShockwaveFlash1.SetVariable("ttxt7.text", dgvMovieList.Item(1, 6).Value)

        AxShockwaveFlash1.SetVariable("atxt8.text", dgvMovieList.Item(0, 7).Value)
        AxShockwaveFlash1.SetVariable("ttxt8.text", dgvMovieList.Item(1, 7).Value)

        ' Row index 8 is the highest any routine reads, so rows from the tenth onward never reach
        ' the Flash movie.
        AxShockwaveFlash1.SetVariable("atxt9.text", dgvMovieList.Item(0, 8).Value)
        AxShockwaveFlash1.SetVariable("ttxt9.text", dgvMovieList.Item(1, 8).Value)
    End Sub

    ''' <summary>
    ''' Blanks all eighteen variables without touching the grid. Unlike the other routines, it works
    ''' even when the grid has no rows at all.
    ''' </summary>
    Public Sub Mslider0()
        AxShockwaveFlash1.SetVariable("atxt1.text", "")
        AxShockwaveFlash1.SetVariable("ttxt1.text", "")

        AxShockwaveFlash1.SetVariable("atxt2.text", "")
        AxShockwaveFlash1.SetVariable("ttxt2.text", "")

        AxShockwaveFlash1.SetVariable("atxt3.text", "")
        AxShockwaveFlash1.SetVariable("ttxt3.text", "")

        AxShockwaveFlash1.SetVariable("atxt4.text", "")
        AxShockwaveFlash1.SetVariable("ttxt4.text", "")

        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")

        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")

        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")

        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")

        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Shows only row 0 in slot 1 and clears slots 2 to 9, so it needs just one grid row. Clearing
    ''' the upper slots overwrites any text that an earlier call with more rows left there.
    ''' </summary>
    Public Sub Mslider1()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        ' From here on each pair is set to empty rather than skipped, because a Flash variable
        ' keeps its last value until it is set again.
        AxShockwaveFlash1.SetVariable("atxt2.text", "")
        AxShockwaveFlash1.SetVariable("ttxt2.text", "")

        AxShockwaveFlash1.SetVariable("atxt3.text", "")
        AxShockwaveFlash1.SetVariable("ttxt3.text", "")

        AxShockwaveFlash1.SetVariable("atxt4.text", "")
        AxShockwaveFlash1.SetVariable("ttxt4.text", "")

        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")

        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")

        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")

        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")

        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Two-row version: slots 1 and 2 come from rows 0 and 1, and slots 3 to 9 are cleared. For
    ''' example, after Mslider5 has filled five slots, calling this leaves rows 0 and 1 visible and
    ''' empties slots 3, 4 and 5, which held rows 2 to 4.
    ''' </summary>
    Public Sub Mslider2()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        ' The first cleared slot is one past the routine's row count, and this boundary is the
        ' only thing that differs between the numbered routines.
        AxShockwaveFlash1.SetVariable("atxt3.text", "")
        AxShockwaveFlash1.SetVariable("ttxt3.text", "")

        AxShockwaveFlash1.SetVariable("atxt4.text", "")
        AxShockwaveFlash1.SetVariable("ttxt4.text", "")

        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")

        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")

        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")

        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")

        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Three-row version. With a grid of exactly three rows, this is the largest routine that runs
    ''' without reading a missing row; Mslider4 would fail when it reads row 3 for slot 4.
    ''' </summary>
    Public Sub Mslider3()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        AxShockwaveFlash1.SetVariable("atxt3.text", dgvMovieList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvMovieList.Item(1, 2).Value)

        AxShockwaveFlash1.SetVariable("atxt4.text", "")
        AxShockwaveFlash1.SetVariable("ttxt4.text", "")

        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")

        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")

        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")

        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")

        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Four-row version: rows 0 to 3 fill slots 1 to 4, and slots 5 to 9 are emptied.
    ''' </summary>
    Public Sub Mslider4()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        AxShockwaveFlash1.SetVariable("atxt3.text", dgvMovieList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvMovieList.Item(1, 2).Value)

        AxShockwaveFlash1.SetVariable("atxt4.text", dgvMovieList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvMovieList.Item(1, 3).Value)

        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")

        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")

        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")

        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")

        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Five-row version, reading rows 0 to 4. A row whose cells are empty still fills its slot,
    ''' since only the routine chosen decides which slots are blanked, not the cell contents.
    ''' </summary>
    Public Sub Mslider5()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        AxShockwaveFlash1.SetVariable("atxt3.text", dgvMovieList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvMovieList.Item(1, 2).Value)

        AxShockwaveFlash1.SetVariable("atxt4.text", dgvMovieList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvMovieList.Item(1, 3).Value)

        AxShockwaveFlash1.SetVariable("atxt5.text", dgvMovieList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvMovieList.Item(1, 4).Value)

        ' Slot 6 is the first slot cleared in this routine.
        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")

        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")

        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")

        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Six-row version: slots 1 to 6 come from rows 0 to 5, and slots 7 to 9 are cleared.
    ''' </summary>
    Public Sub Mslider6()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        AxShockwaveFlash1.SetVariable("atxt3.text", dgvMovieList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvMovieList.Item(1, 2).Value)

        AxShockwaveFlash1.SetVariable("atxt4.text", dgvMovieList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvMovieList.Item(1, 3).Value)

        AxShockwaveFlash1.SetVariable("atxt5.text", dgvMovieList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvMovieList.Item(1, 4).Value)

        AxShockwaveFlash1.SetVariable("atxt6.text", dgvMovieList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvMovieList.Item(1, 5).Value)

        ' Slots 7 to 9 are blanked even when the grid has more than six rows, because this routine
        ' reads no further than row 5.
        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")

        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")

        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Seven-row version, in which only slots 8 and 9 are cleared.
    ''' </summary>
    Public Sub Mslider7()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        AxShockwaveFlash1.SetVariable("atxt3.text", dgvMovieList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvMovieList.Item(1, 2).Value)

        AxShockwaveFlash1.SetVariable("atxt4.text", dgvMovieList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvMovieList.Item(1, 3).Value)

        AxShockwaveFlash1.SetVariable("atxt5.text", dgvMovieList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvMovieList.Item(1, 4).Value)

        AxShockwaveFlash1.SetVariable("atxt6.text", dgvMovieList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvMovieList.Item(1, 5).Value)

        AxShockwaveFlash1.SetVariable("atxt7.text", dgvMovieList.Item(0, 6).Value)
        AxShockwaveFlash1.SetVariable("ttxt7.text", dgvMovieList.Item(1, 6).Value)

        ' Slots 8 and 9 are emptied even if the grid holds eight or more rows, since this routine
        ' stops at row 6.
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")

        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Eight-row version, in which slot 9 is the only slot cleared.
    ''' </summary>
    Public Sub Mslider8()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        AxShockwaveFlash1.SetVariable("atxt3.text", dgvMovieList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvMovieList.Item(1, 2).Value)

        AxShockwaveFlash1.SetVariable("atxt4.text", dgvMovieList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvMovieList.Item(1, 3).Value)

        AxShockwaveFlash1.SetVariable("atxt5.text", dgvMovieList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvMovieList.Item(1, 4).Value)

        AxShockwaveFlash1.SetVariable("atxt6.text", dgvMovieList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvMovieList.Item(1, 5).Value)

        AxShockwaveFlash1.SetVariable("atxt7.text", dgvMovieList.Item(0, 6).Value)
        AxShockwaveFlash1.SetVariable("ttxt7.text", dgvMovieList.Item(1, 6).Value)

        AxShockwaveFlash1.SetVariable("atxt8.text", dgvMovieList.Item(0, 7).Value)
        AxShockwaveFlash1.SetVariable("ttxt8.text", dgvMovieList.Item(1, 7).Value)

        ' Slot 9 is emptied here whatever row 8 contains.
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Reads all nine rows and clears nothing. It writes exactly the same variables from the same
    ''' cells as Mslider, so any change to one needs the same change in the other to keep them
    ''' matching.
    ''' </summary>
    Public Sub Mslider9()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvMovieList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvMovieList.Item(1, 0).Value)

        AxShockwaveFlash1.SetVariable("atxt2.text", dgvMovieList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvMovieList.Item(1, 1).Value)

        AxShockwaveFlash1.SetVariable("atxt3.text", dgvMovieList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvMovieList.Item(1, 2).Value)

        AxShockwaveFlash1.SetVariable("atxt4.text", dgvMovieList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvMovieList.Item(1, 3).Value)

        AxShockwaveFlash1.SetVariable("atxt5.text", dgvMovieList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvMovieList.Item(1, 4).Value)

        AxShockwaveFlash1.SetVariable("atxt6.text", dgvMovieList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvMovieList.Item(1, 5).Value)

        AxShockwaveFlash1.SetVariable("atxt7.text", dgvMovieList.Item(0, 6).Value)
        AxShockwaveFlash1.SetVariable("ttxt7.text", dgvMovieList.Item(1, 6).Value)

        AxShockwaveFlash1.SetVariable("atxt8.text", dgvMovieList.Item(0, 7).Value)
        AxShockwaveFlash1.SetVariable("ttxt8.text", dgvMovieList.Item(1, 7).Value)

        ' Last pair written. If the grid has only eight rows, this line throws after slots 1 to 8
        ' are already updated, and slot 9 keeps whatever it held before.
        AxShockwaveFlash1.SetVariable("atxt9.text", dgvMovieList.Item(0, 8).Value)
        AxShockwaveFlash1.SetVariable("ttxt9.text", dgvMovieList.Item(1, 8).Value)
    End Sub

#End Region

End Class
