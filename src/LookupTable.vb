Imports System.Globalization

Partial Public NotInheritable Class LookupTable
    ''' <summary>
    ''' Cells is the grid that every search and lookup reads. Row 0 holds the column headers, column
    ''' 0 holds the row labels, and the corner cell (0,0) is blank and never searched. The field
    ''' starts as an empty 0 by 0 array. If the constructor's Select Case matches no case, Cells
    ''' stays empty, GetUpperBound returns -1 for both dimensions, neither search loop runs, and
    ''' Lookup returns the 2086020356 string for every query. Cells is a public field holding an
    ''' array reference, so writing into it also writes into whichever private grid it points at.
    ''' </summary>
    Public Cells(,) As String = New String(-1, -1) {}
    ''' <summary>
    ''' Holds the value that GetVariant returns. The constructor sets it through SetVariant only
    ''' after Cells and the label have been chosen. Nothing in the class reads it to decide
    ''' anything, so a later SetVariant call changes what GetVariant reports without swapping Cells
    ''' or the label to match.
    ''' </summary>
    Private currentVariant As TableVariant
    ''' <summary>
    ''' Holds the text that GetLabel returns. The constructor fills it with one resource string per
    ''' variant. It stays Nothing when corpType matches none of the five cases, because SetLabel is
    ''' then never called.
    ''' </summary>
    Private tableLabel As String
    ''' <summary>
    ''' Grid for the Dynamic_Trader variant: 36 rows (indexes 0 to 35) by 11 columns (0 to 10), like
    ''' all five grids. It is the only grid holding the cell codes 2086021770, 2086021742,
    ''' 2086021746 and 2086021464. Lookup's unconditional 2086021770 rewrite and its otherX checks
    ''' therefore change results only while Cells points here.
    ''' </summary>
    Private dynamicTraderTable(,) As String
    ''' <summary>
    ''' Grid for the BMA variant, with the same shape, header row and label column as the other
    ''' four. As written, cultureTable and gaijinTable hold the same code as this grid in every
    ''' cell.
    ''' </summary>
    Private bmaTable(,) As String
    ''' <summary>
    ''' Grid for the Industrial variant. It departs from bmaTable in rows 18 to 23 and in the
    ''' right-hand cells of rows 32 and 35, as described at its initialiser.
    ''' </summary>
    Private industrialTable(,) As String
    ''' <summary>
    ''' Grid for the Culture variant. Its literal repeats bmaTable cell for cell, but it is a
    ''' separate array, so writes made through Cells to one grid never reach the other.
    ''' </summary>
    Private cultureTable(,) As String
    ''' <summary>
    ''' Grid for the Gaijin variant. Like cultureTable, it repeats bmaTable's codes in a separate
    ''' array of its own.
    ''' </summary>
    Private gaijinTable(,) As String

    ''' <summary>
    ''' Builds all five grids on every call, then points Cells and the label at the one that
    ''' corpType selects, and finally records the variant. Every StringResources.GetString call in
    ''' the five literals runs here whichever variant is wanted. That is 395 calls per grid (36 × 11
    ''' cells less the String.Empty corner), or 1975 for one construction.
    ''' </summary>
    Public Sub New(ByVal corpType As TableVariant)

        ' Layout shared by all five grids. Row 0 lists ten column headers in the order 2086022080,
        ' 2086022104, 2086022096, 2086022120, 2086022112, 2086022136, 2086022128, 2086022024,
        ' 2086022016, 2086022043. Column 0 lists 35 row labels. The labels of rows 1 to 7 reuse
        ' the headers of columns 3 to 9 (row 1 is 2086022096, like column 3), so one string can
        ' select both a column and a row. Rows 1 to 5 hold only 2086022035 in every grid, and row
        ' 34 holds only 2086021709.
        Me.dynamicTraderTable = New String(,) {
            {String.Empty, StringResources.GetString(2086022080), StringResources.GetString(2086022104), StringResources.GetString(2086022096), StringResources.GetString(2086022120), StringResources.GetString(2086022112), StringResources.GetString(2086022136), StringResources.GetString(2086022128), StringResources.GetString(2086022024), StringResources.GetString(2086022016), StringResources.GetString(2086022043)},
            {StringResources.GetString(2086022096), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022120), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022112), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022136), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022128), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022024), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022016), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022051), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059)},
            {StringResources.GetString(2086022074), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021701), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021724), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021719), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021742), StringResources.GetString(2086021742)},
            {StringResources.GetString(2086021728), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021742), StringResources.GetString(2086021742), StringResources.GetString(2086021742)},
            {StringResources.GetString(2086021755), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021746)},
            {StringResources.GetString(2086021636), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021663), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021654), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021673), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021667), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021685), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021839), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021825), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021851), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021860), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021886), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021872), StringResources.GetString(2086021770), StringResources.GetString(2086021770), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021780), StringResources.GetString(2086021770), StringResources.GetString(2086021770), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021806), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021770), StringResources.GetString(2086021770), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021792), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021818), StringResources.GetString(2086021770), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021452), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021446), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021464)},
            {StringResources.GetString(2086021458), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021476), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021496), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788)}}
        ' Differences from dynamicTraderTable: 2086022035 instead of 2086022059 at row 8 column
        ' 10; plain codes where that grid holds 2086021742 (row 12 columns 9–10, row 13 columns
        ' 8–10), 2086021746 (row 14 column 10) and 2086021464 (row 32 column 10); 2086021709
        ' instead of 2086021869 at row 23 column 1; and 2086021788 wherever that grid holds
        ' 2086021770. After Lookup's rewrites, the two grids give identical results when otherX
        ' and borderY are both False. With otherX True, row 12 column 10 yields 2086021148 there
        ' but 2086022035 here.
        Me.bmaTable = New String(,) {
            {String.Empty, StringResources.GetString(2086022080), StringResources.GetString(2086022104), StringResources.GetString(2086022096), StringResources.GetString(2086022120), StringResources.GetString(2086022112), StringResources.GetString(2086022136), StringResources.GetString(2086022128), StringResources.GetString(2086022024), StringResources.GetString(2086022016), StringResources.GetString(2086022043)},
            {StringResources.GetString(2086022096), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022120), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022112), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022136), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022128), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022024), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022016), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022051), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022074), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021701), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021724), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021719), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021728), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021755), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021636), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021663), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021654), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021673), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021667), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021685), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021839), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021825), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021851), StringResources.GetString(2086021709), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021860), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021886), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021872), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021780), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021806), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021792), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021818), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021452), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021446), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788)},
            {StringResources.GetString(2086021458), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021476), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021496), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788)}}
        ' Differs from bmaTable in four places. Rows 18 to 22 hold only 2086022035. Row 23 holds
        ' 2086021709 in columns 1 to 7 and has no 2086021869. Row 32 holds 2086022035 in columns 9
        ' and 10, and row 35 holds it in column 10, where bmaTable has 2086021788. The first two
        ' differences matter only when borderY is True: with borderY False, Lookup turns
        ' bmaTable's 2086022059 into 2086022035 and its 2086021869 into 2086021709. The last two
        ' differ under any flags.
        Me.industrialTable = New String(,) {
            {String.Empty, StringResources.GetString(2086022080), StringResources.GetString(2086022104), StringResources.GetString(2086022096), StringResources.GetString(2086022120), StringResources.GetString(2086022112), StringResources.GetString(2086022136), StringResources.GetString(2086022128), StringResources.GetString(2086022024), StringResources.GetString(2086022016), StringResources.GetString(2086022043)},
            {StringResources.GetString(2086022096), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022120), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022112), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022136), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022128), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022024), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022016), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022051), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022074), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021701), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021724), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021719), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021728), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021755), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021636), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021663), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021654), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021673), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021667), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021685), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021839), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021825), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021851), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021860), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021886), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021872), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021780), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021806), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021792), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021818), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021452), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021446), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021458), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021476), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021496), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035)}}
        ' Identical cell for cell to bmaTable as written, so Lookup gives the same result for
        ' Culture and BMA under every flag combination. Only the label chosen below and the
        ' recorded variant tell the two apart. Being its own literal, it can be edited without
        ' changing BMA results.
        Me.cultureTable = New String(,) {
            {String.Empty, StringResources.GetString(2086022080), StringResources.GetString(2086022104), StringResources.GetString(2086022096), StringResources.GetString(2086022120), StringResources.GetString(2086022112), StringResources.GetString(2086022136), StringResources.GetString(2086022128), StringResources.GetString(2086022024), StringResources.GetString(2086022016), StringResources.GetString(2086022043)},
            {StringResources.GetString(2086022096), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022120), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022112), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022136), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022128), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022024), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022016), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022051), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022074), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021701), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021724), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021719), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021728), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021755), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021636), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021663), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021654), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021673), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021667), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021685), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021839), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021825), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021851), StringResources.GetString(2086021709), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021860), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021886), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021872), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021780), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021806), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021792), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021818), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021452), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021446), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788)},
            {StringResources.GetString(2086021458), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021476), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021496), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788)}}
        ' Holds the same cell codes as bmaTable and cultureTable, in its own array, so its Lookup
        ' results currently match those two variants exactly.
        Me.gaijinTable = New String(,) {
            {String.Empty, StringResources.GetString(2086022080), StringResources.GetString(2086022104), StringResources.GetString(2086022096), StringResources.GetString(2086022120), StringResources.GetString(2086022112), StringResources.GetString(2086022136), StringResources.GetString(2086022128), StringResources.GetString(2086022024), StringResources.GetString(2086022016), StringResources.GetString(2086022043)},
            {StringResources.GetString(2086022096), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022120), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022112), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022136), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022128), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022024), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022016), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022051), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086022074), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021701), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021724), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021719), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021728), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021755), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021636), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021663), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021654), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021673), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021667), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021685), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021839), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021825), StringResources.GetString(2086022035), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021851), StringResources.GetString(2086021709), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021869), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021860), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021886), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021872), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021780), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021806), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021792), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022059), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021818), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021452), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035), StringResources.GetString(2086022035)},
            {StringResources.GetString(2086021446), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788)},
            {StringResources.GetString(2086021458), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021476), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709), StringResources.GetString(2086021709)},
            {StringResources.GetString(2086021496), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788), StringResources.GetString(2086021788)}}
        ' Points Cells at one prebuilt grid and sets the label from that variant's resource id.
        ' Cells receives the array reference itself, not a copy, so the chosen private field and
        ' Cells are the same object from here on. There is no Case Else. An unmatched corpType
        ' leaves Cells as the empty array and the label as Nothing, yet SetVariant still records
        ' it.
        Select Case corpType
            ' Each case pairs one grid with one label resource. Adding a variant means adding a
            ' grid field, its initialiser and a case here, or Cells stays empty for it.
            Case TableVariant.Dynamic_Trader
                Me.Cells = Me.dynamicTraderTable
                ' SetLabel is the only writer of tableLabel. Calling it later replaces the label
                ' text without touching Cells or the variant.
                Me.SetLabel(StringResources.GetString(2086021490))
            Case TableVariant.BMA
                Me.Cells = Me.bmaTable
                Me.SetLabel(StringResources.GetString(2086021398))
            ' The Industrial case is the only one of the last four whose results can differ from
            ' BMA's, because its grid is the only one of those four with cells of its own.
            Case TableVariant.Industrial
                Me.Cells = Me.industrialTable
                Me.SetLabel(StringResources.GetString(2086021429))
            ' Culture and Gaijin select distinct arrays with equal contents, so the label is what
            ' distinguishes them for callers.
            Case TableVariant.Culture
                Me.Cells = Me.cultureTable
                Me.SetLabel(StringResources.GetString(2086021591))
            Case TableVariant.Gaijin
                Me.Cells = Me.gaijinTable
                Me.SetLabel(StringResources.GetString(2086021619))
        End Select
        ' Runs for every corpType, including one that no case matched, so GetVariant returns the
        ' constructor argument until SetVariant is called again.
        Me.SetVariant(corpType)
    End Sub

    ''' <summary>
    ''' Returns whatever the last SetVariant call stored. After a later SetVariant this may differ
    ''' from the variant whose grid is in Cells.
    ''' </summary>
    Public Function GetVariant() As TableVariant
        Return Me.currentVariant
    End Function

    ''' <summary>
    ''' Only stores the value. Cells and the label keep what the constructor set, so a caller that
    ''' needs another grid must construct a new LookupTable rather than call this.
    ''' </summary>
    Public Sub SetVariant(ByVal value As TableVariant)
        Me.currentVariant = value
    End Sub

    ''' <summary>
    ''' Returns the label that the constructor or a later SetLabel set, or Nothing if neither ran.
    ''' </summary>
    Public Function GetLabel() As String
        Return Me.tableLabel
    End Function

    ''' <summary>
    ''' Overwrites the label with no checks, and Nothing is accepted. GetLabel returns exactly what
    ''' was last passed here.
    ''' </summary>
    Public Sub SetLabel(ByVal value As String)
        Me.tableLabel = value
    End Sub

    ''' <summary>
    ''' Linear scan of header row 0 for an exact match, returning the column index. Columns 1 to
    ''' GetUpperBound(1), which is 1 to 10 for these grids, are scanned in order. The leftmost match
    ''' wins if a header repeats, and 0 means not found, which Lookup treats as failure. Example: a
    ''' columnHeader equal to the 2086022043 string matches Cells(0,10) after nine misses and
    ''' returns 10.
    ''' </summary>
    Private Function FindColumnIndex(ByVal columnHeader As String) As Integer
        ' Starting at 1 skips the blank corner cell and the label column, which is what lets index
        ' 0 double as the not-found result.
        Dim index As Integer = 1
        ' The upper bound is read on each call, so the scan follows whatever array Cells holds
        ' now. For an empty Cells it is -1, and the loop body never runs.
        Dim lastColumn As Integer = Me.Cells.GetUpperBound(1)
        ' The loop is inclusive of the upper bound, so the last header column, index 10, is
        ' tested.
        Do While index <= lastColumn
            ' Visual Basic string = compares by value, not by reference. A Nothing argument is
            ' treated as String.Empty by this comparison.
            If Me.Cells(0, index) = columnHeader Then
                Return index
            End If
            index += 1
        Loop
        ' Reached both when nothing matched and when Cells is empty. Callers cannot tell these two
        ' cases apart.
        Return 0
    End Function

    ''' <summary>
    ''' Mirror of FindColumnIndex over column 0, returning a row index. Rows 1 to 35 are scanned for
    ''' these grids, and the topmost match wins. Example: the 2086021496 string matches Cells(35,0)
    ''' and returns 35. Lookup's Select Case sends the 2086021544 string to that same label.
    ''' </summary>
    Private Function FindRowIndex(ByVal rowLabel As String) As Integer
        Dim index As Integer = 1
        ' Dimension 0 counts rows: the bound is 35 here and -1 for an empty Cells, in which case
        ' the loop never runs.
        Dim lastRow As Integer = Me.Cells.GetUpperBound(0)
        ' Inclusive of the bound, so the last label row, 35, is tested.
        Do While index <= lastRow
            ' Compares by value like the header search, so a label must match exactly, including
            ' any separator text produced by Lookup's halving step.
            If Me.Cells(index, 0) = rowLabel Then
                Return index
            End If
            index += 1
        Loop
        ' 0 is the not-found signal. Row 0 holds the headers and is never returned as a match.
        Return 0
    End Function

    ''' <summary>
    ''' Returns one cell code in three stages. First it normalises the inputs: a columnHeader alias,
    ''' nine rowLabel aliases, and halving of even numbers when sameX is True. Then it runs the two
    ''' header searches. Finally it rewrites the found code according to otherX and borderY. If
    ''' either search fails, it returns the 2086020356 string at once and skips the rewrites. A
    ''' successful call can return only 2086022035, 2086022059, 2086021709, 2086021788 or
    ''' 2086021148. Both arguments are reassigned only as local ByVal copies.
    ''' </summary>
    Public Function Lookup(ByVal columnHeader As String, ByVal rowLabel As String, ByVal sameX As Boolean, ByVal borderY As Boolean, ByVal otherX As Boolean) As String
        ' Folds one alternative header onto the 2086022043 string, the header of column 10, so
        ' both strings select column 10. This runs before the search; any other columnHeader is
        ' searched unchanged.
        If columnHeader = StringResources.GetString(2086021527) Then columnHeader = StringResources.GetString(2086022043)

        ' Maps alternative row labels onto labels that exist in column 0. Select Case compares by
        ' value and takes the first matching Case. An unmatched rowLabel passes through unchanged
        ' and is searched as given. This runs before the sameX step, so any mapped label is what
        ' gets tested for being an even integer.
        Select Case rowLabel
            ' The nine mappings land on these rows: 2086021544 → 35, 2086021565 → 18, 2086021558 →
            ' 19, 2086021195 → 20, 2086021212 → 21, 2086021201 → 22, 2086021226 → 23, 2086021247 →
            ' 24, 2086021232 → 25.
            Case StringResources.GetString(2086021544)
                rowLabel = StringResources.GetString(2086021496)
            ' Rows 18 to 22, the targets of this and the next four cases, hold 2086022059 cells in
            ' every grid except industrialTable, so borderY decides their results there.
            Case StringResources.GetString(2086021565)
                rowLabel = StringResources.GetString(2086021673)
            Case StringResources.GetString(2086021558)
                rowLabel = StringResources.GetString(2086021667)
            Case StringResources.GetString(2086021195)
                rowLabel = StringResources.GetString(2086021685)
            Case StringResources.GetString(2086021212)
                rowLabel = StringResources.GetString(2086021839)
            Case StringResources.GetString(2086021201)
                rowLabel = StringResources.GetString(2086021825)
            ' Row 23 is the only row with 2086021869 cells, so a rowLabel that arrives as the
            ' 2086021226 string makes both borderY branches of the rewrite stage reachable.
            Case StringResources.GetString(2086021226)
                rowLabel = StringResources.GetString(2086021851)
            ' Rows 24 and 25, the targets of this and the next case, hold 2086021709 in every cell
            ' of all five grids. Their results therefore never depend on the flags.
            Case StringResources.GetString(2086021247)
                rowLabel = StringResources.GetString(2086021860)
            Case StringResources.GetString(2086021232)
                rowLabel = StringResources.GetString(2086021886)
        End Select

        ' Receives the parsed number. It stays 0 when sameX is False or parsing fails, but it is
        ' read only inside the branch where parsing succeeded.
        Dim number As Integer
        ' AndAlso means parsing is attempted only when sameX is True. NumberStyles.Integer accepts
        ' leading and trailing whitespace and a leading sign, but no decimal point or group
        ' separator. A fresh NumberFormatInfo supplies culture-independent symbols, so " 8" and
        ' "-6" parse while "8.0" and "1,000" do not. Text outside the Integer range fails to parse
        ' and leaves rowLabel unchanged.
        If sameX AndAlso Integer.TryParse(rowLabel, NumberStyles.Integer, New NumberFormatInfo, number) Then
            ' Only even numbers are rewritten; odd ones such as "7" keep their text and go to the
            ' search as is. Mod yields 0 for negative even values (-6 Mod 2 = 0) and for 0 itself,
            ' so both take this branch.
            If number Mod 2 = 0 Then
                ' Builds the text half, then the 2086021124 string, then half again. In Visual
                ' Basic, / is floating division, so number / 2 is a Double; for an even number
                ' it is a whole number and prints with no decimal part. Example: "8" becomes 4.0,
                ' which gives "4" + separator + "4"; "-6" gives "-3" + separator + "-3"; "0" gives
                ' "0" + separator + "0". The result must equal a column-0 label exactly, or the
                ' row search returns 0.
                rowLabel = (number / 2).ToString + StringResources.GetString(2086021124) + (number / 2).ToString
            End If
        End If

        ' The normalised columnHeader is searched in header row 0, so this yields a column index.
        ' The column is checked first and returns early, so FindRowIndex never runs for an unknown
        ' column.
        Dim colIndex As Integer = Me.FindColumnIndex(columnHeader)
        ' The 2086020356 string is the only failure result for both searches. A caller cannot tell
        ' from it which argument failed to match.
        If colIndex = 0 Then Return StringResources.GetString(2086020356)

        ' rowLabel, after aliasing and optional halving, is searched among the labels in column
        ' 0.
        Dim rowIndex As Integer = Me.FindRowIndex(rowLabel)
        ' Same failure code as the column check, returned before any cell is read.
        If rowIndex = 0 Then Return StringResources.GetString(2086020356)

        ' Both indexes are at least 1 here, so the value always comes from the body of the grid,
        ' never from a header or the blank corner.
        Dim returnValue As String = Me.Cells(rowIndex, colIndex)
        ' Unconditional rewrite of 2086021770 to 2086021788. No later check tests 2086021788, so
        ' the result is final. Only dynamicTraderTable holds 2086021770, and this step makes its
        ' rows 26, 27, 28 and 30 give the same results as bmaTable's.
        If returnValue = StringResources.GetString(2086021770) Then returnValue = StringResources.GetString(2086021788)
        ' The next six checks form three pairs driven by otherX. 2086021742, 2086021464 and
        ' 2086021746 each become 2086021148 when otherX is True. Otherwise they become 2086022035,
        ' 2086021788 and 2086021709 respectively. Example: dynamicTraderTable row 13 column 8
        ' holds 2086021742, which gives 2086022035 with otherX False.
        If returnValue = StringResources.GetString(2086021742) And Not otherX Then returnValue = StringResources.GetString(2086022035)
        ' The previous check fires only when otherX is False, so exactly one check of each pair
        ' changes the value. With otherX True, the same row 13 column 8 cell returns 2086021148.
        If returnValue = StringResources.GetString(2086021742) And otherX Then returnValue = StringResources.GetString(2086021148)
        ' 2086021464 occurs only at dynamicTraderTable row 32 column 10. Without otherX it becomes
        ' 2086021788, the code the rest of that row holds, so the row reads like bmaTable's.
        If returnValue = StringResources.GetString(2086021464) And Not otherX Then returnValue = StringResources.GetString(2086021788)
        ' With otherX True, that single row 32 column 10 cell becomes 2086021148, the same result
        ' the 2086021742 and 2086021746 cells give under that flag.
        If returnValue = StringResources.GetString(2086021464) And otherX Then returnValue = StringResources.GetString(2086021148)
        ' 2086021746 occurs only at dynamicTraderTable row 14 column 10. Without otherX it matches
        ' the 2086021709 held by the rest of that row.
        If returnValue = StringResources.GetString(2086021746) And Not otherX Then returnValue = StringResources.GetString(2086021709)
        ' With otherX True it also becomes 2086021148, so 2086021148 is returned only when otherX
        ' is True.
        If returnValue = StringResources.GetString(2086021746) And otherX Then returnValue = StringResources.GetString(2086021148)
        ' With borderY False, every 2086022059 becomes 2086022035. This check runs before the
        ' 2086021869 checks, so the 2086022059 they produce under borderY True is not revisited.
        ' Example: bmaTable row 6 column 2 holds 2086022059, which gives 2086022035 with borderY
        ' False and stays 2086022059 with borderY True.
        If returnValue = StringResources.GetString(2086022059) And Not borderY Then returnValue = StringResources.GetString(2086022035)
        ' With borderY True, 2086021869 becomes 2086022059, which the earlier check leaves alone
        ' because it has already run and needs borderY False. Example: bmaTable row 23 column 3
        ' yields 2086022059 when borderY is True.
        If returnValue = StringResources.GetString(2086021869) And borderY Then returnValue = StringResources.GetString(2086022059)
        ' Without borderY, 2086021869 becomes 2086021709, the code in columns 6 and 7 of row 23.
        ' The two 2086021869 checks exclude each other, so 2086021869 is never returned.
        If returnValue = StringResources.GetString(2086021869) And Not borderY Then returnValue = StringResources.GetString(2086021709)
        ' After the rewrites, 2086022059 reaches the caller only when borderY is True, and
        ' 2086021148 only when otherX is True. With both flags False, the result is one of
        ' 2086022035, 2086021709 or 2086021788, unless a search failed.
        Return returnValue
    End Function

End Class
