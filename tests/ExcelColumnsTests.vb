Imports System.IO
Imports System.Xml

''' <summary>
''' Drives the real form as a user does. Every test stays in this one class because they all
''' share columns.xml beside the test host, and xunit runs separate classes in parallel.
''' </summary>
Public Class ExcelColumnsTests

    ''' <summary>
    ''' All tests read and write this one file next to the test host, which is why they stay in a
    ''' single class and never run in parallel.
    ''' </summary>
    Private Shared ReadOnly ColumnsFile As String = Path.Combine(Application.StartupPath, "columns.xml")

    ''' <summary>
    ''' Creates the form and shows it, so that its Load runs.
    ''' </summary>
    Private Shared Function OpenForm() As ExcelColumns
        Dim form As New ExcelColumns()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Clicks "Generate Excel Columns" and closes the message box that ends the click.
    ''' Returns whether a message box was open to be closed.
    ''' </summary>
    Private Shared Function Generate(ByVal form As ExcelColumns) As Boolean
        Dim closed As Boolean = False
        ' The click does not return while its message box is open, so the timer must start before
        ' PerformClick; its ticks arrive on the UI thread while that box waits.
        Dim timer As New Timer()
        timer.Interval = 200
        AddHandler timer.Tick, Sub()
                                   ' Closes only the first window that is not the tested form,
                                   ' then leaves the loop, because closing a window changes
                                   ' Application.OpenForms while it is being enumerated.
                                   For Each open As Form In Application.OpenForms
                                       If open IsNot form Then
                                           open.Close()
                                           closed = True
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        form.cmdGenerate.PerformClick()
        ' Stopping and disposing here keeps a late tick from closing windows during the test's
        ' later steps.
        timer.Stop()
        timer.Dispose()
        Return closed
    End Function

    ''' <summary>
    ''' Loads the file fresh on every call, so it reflects the most recent Generate.
    ''' </summary>
    Private Shared Function ReadColumns() As XmlElement
        Dim doc As New XmlDocument()
        doc.Load(ColumnsFile)
        Return doc.DocumentElement
    End Function

    <Fact>
    Public Sub StartOpensTheWindowWithBothVersions()
        Using form As ExcelColumns = OpenForm()
            Assert.Equal("Excel Columns", form.Text)
            Assert.Equal(New Object() {"Excel 2003", "Excel 2007"}, form.lstExcelVersion.Items.Cast(Of Object)().ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAVersionFillsBothIndexListsAnew()
        Using form As ExcelColumns = OpenForm()
            ' The test expects the counts to be replaced rather than added to: 16384 then 256,
            ' never 16640.
            form.lstExcelVersion.SelectedIndex = 1
            Assert.Equal(16384, form.lstColumnIndex1.Items.Count)
            Assert.Equal(16384, form.lstColumnIndex2.Items.Count)
            ' Items are the integers 1 to N, so the item at 16383 is 16384.
            Assert.Equal(16384, form.lstColumnIndex2.Items(16383))

            form.lstExcelVersion.SelectedIndex = 0
            Assert.Equal(256, form.lstColumnIndex1.Items.Count)
            Assert.Equal(256, form.lstColumnIndex2.Items.Count)
            Assert.Equal(1, form.lstColumnIndex1.Items(0))
            Assert.Equal(256, form.lstColumnIndex1.Items(255))
        End Using
    End Sub

    ''' <summary>
    ''' With no version selected, the expected file has an empty version attribute and every one- to
    ''' three-letter column: 26 + 676 + 17576 = 18278, ending at ZZZ.
    ''' </summary>
    <Theory>
    <InlineData(-1, "", 18278, "ZZZ")>
    <InlineData(0, "Excel 2003", 256, "IV")>
    <InlineData(1, "Excel 2007", 16384, "XFD")>
    Public Sub GenerateWritesEveryColumnUpToTheVersionsEnd(ByVal version As Integer, ByVal name As String, ByVal count As Integer, ByVal last As String)
        Using form As ExcelColumns = OpenForm()
            form.lstExcelVersion.SelectedIndex = version
            ' Deleting the file first makes the assertions read only what this click wrote;
            ' File.Delete does nothing if the file is absent.
            File.Delete(ColumnsFile)

            Assert.True(Generate(form), "no message box was shown")

            Dim root As XmlElement = ReadColumns()
            Assert.Equal("columns", root.Name)
            Assert.Equal(name, root.GetAttribute("version"))
            Dim columns As XmlNodeList = root.SelectNodes("column")
            Assert.Equal(count, columns.Count)
            ' Item 26 in zero-based order is the 27th column, the first one with two letters.
            Assert.Equal("AA", CType(columns(26), XmlElement).GetAttribute("letter"))
            Assert.Equal("27", CType(columns(26), XmlElement).GetAttribute("index"))
            ' The last index equals the count, and its letter marks each version's end: IV at 256,
            ' XFD at 16384.
            Dim lastColumn As XmlElement = CType(columns(count - 1), XmlElement)
            Assert.Equal(count.ToString(), lastColumn.GetAttribute("index"))
            Assert.Equal(last, lastColumn.GetAttribute("letter"))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAnIndexShowsItsLetter()
        Using form As ExcelColumns = OpenForm()
            form.lstExcelVersion.SelectedIndex = 0
            File.Delete(ColumnsFile)
            ' The file was just deleted, so index 1 is expected to show no letter.
            form.lstColumnIndex1.SelectedIndex = 0
            Assert.Equal("", form.txtColumnLetter1.Text)

            Generate(form)
            ' Item 27 holds index 28, which is AB.
            form.lstColumnIndex1.SelectedIndex = 27
            Assert.Equal("AB", form.txtColumnLetter1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypingALetterSelectsItsIndexOrClearsTheSelection()
        Using form As ExcelColumns = OpenForm()
            form.lstExcelVersion.SelectedIndex = 0
            Generate(form)

            ' The lowercase "ab" still selects 28.
            form.txtColumnLetter2.Text = "ab"
            Assert.Equal(28, form.lstColumnIndex2.SelectedItem)
            form.txtColumnLetter2.Text = "IV"
            Assert.Equal(256, form.lstColumnIndex2.SelectedItem)

            ' Not in the Excel 2003 file.
            form.txtColumnLetter2.Text = "IW"
            Assert.Equal(-1, form.lstColumnIndex2.SelectedIndex)

            ' Selecting A first means the next assertion shows that an unknown text clears an
            ' existing selection.
            form.txtColumnLetter2.Text = "A"
            form.txtColumnLetter2.Text = "A'"
            Assert.Equal(-1, form.lstColumnIndex2.SelectedIndex)

            ' In the Excel 2007 file, but beyond the Excel 2003 list.
            form.lstExcelVersion.SelectedIndex = 1
            Generate(form)
            form.lstExcelVersion.SelectedIndex = 0
            form.txtColumnLetter2.Text = "IW"
            Assert.Equal(-1, form.lstColumnIndex2.SelectedIndex)
        End Using
    End Sub
End Class
