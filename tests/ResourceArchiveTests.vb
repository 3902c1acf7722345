Imports System.IO

''' <summary>
''' ResourceArchive's entry list and the checks with which Load refuses a damaged file.
''' </summary>
Public Class ResourceArchiveTests

    <Fact>
    Public Sub EntriesAreAddedFoundAndCleared()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "archive-entry-test.bin")
        File.WriteAllBytes(path, New Byte() {1, 2, 3})
        Try
            Dim archive As New ResourceArchive
            archive.AddEntry("settings", New Byte() {9}, False)
            archive.AddFile(path, True)
            archive.AddEntry("settings", New Byte() {8}, False)

            Assert.Equal(0, archive.IndexOfEntry("settings"))
            Assert.Equal(1, archive.IndexOfEntry("archive-entry-test.bin"))
            Assert.Equal(New Byte() {1, 2, 3}, archive._entries(1).EntryData)
            Assert.True(archive._entries(1).IsCompressed)
            Assert.Equal(-1, archive.IndexOfEntry("missing"))

            archive.ClearEntries()
            Assert.Empty(archive._entries)
            Assert.Equal(-1, archive.IndexOfEntry("settings"))
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Theory>
    <InlineData(New Byte() {1, 0, 0, 0, 0})>
    <InlineData(New Byte() {5, 0, 0, 0, 0, 0, 65, 66})>
    <InlineData(New Byte() {255, 255, 255, 255, 0, 0, 65})>
    Public Sub LoadRefusesAShortOrInconsistentFile(ByVal content As Byte())
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "archive-load-test.bin")
        File.WriteAllBytes(path, content)
        Try
            Dim archive As New ResourceArchive
            Assert.Throws(Of InvalidDataException)(Sub() archive.Load(path))
        Finally
            File.Delete(path)
        End Try
    End Sub

End Class
