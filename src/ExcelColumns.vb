Imports System.IO
Imports System.Text
Imports System.Xml

''' <summary>
''' Excel tops in at 256 columns
''' Excel 2007 tops in at 16,384 columns
''' </summary>
''' <remarks></remarks>
Public Class ExcelColumns

    ''' <summary>
    ''' Represents the highest limit allowed for excel columns
    ''' </summary>
    ''' <remarks></remarks>
    Private MAX_COLUMNS As Long = 0

    ''' <summary>
    ''' Represents the output which will hold all the columns
    ''' </summary>
    ''' <remarks></remarks>
    Private FILE_OUTPUT As String = Application.StartupPath & "\columns.xml"

    ''' <summary>
    ''' Handles the loading of the window
    ''' Add Excel versions to the lstExcelVersion
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ExcelColumns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstExcelVersion.Items.Add("Excel 2003")
        lstExcelVersion.Items.Add("Excel 2007")
    End Sub

    ''' <summary>
    ''' Handles selected index change in the Excel version ComboBox
    ''' Based on the selected value, the max column is assigned and a list of possible indexes are generated
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lstExcelVersion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstExcelVersion.SelectedIndexChanged
        ' Any other index leaves MAX_COLUMNS at its previous value, which is 0 before the first
        ' choice.
        Select Case lstExcelVersion.SelectedIndex
            Case 0
                MAX_COLUMNS = 256
            Case 1
                MAX_COLUMNS = 16384
        End Select

        ' Clearing first keeps the lists from growing when the version is changed again.
        lstColumnIndex1.Items.Clear()
        lstColumnIndex2.Items.Clear()

        ' Both lists are filled with the numbers 1 to MAX_COLUMNS, which is 16384 entries for the
        ' second version.
        For l As Integer = 0 To MAX_COLUMNS - 1
            lstColumnIndex1.Items.Add(l + 1)
            lstColumnIndex2.Items.Add(l + 1)
        Next
    End Sub

    ''' <summary>
    ''' Handles the generation of the excel columns based on the selected version
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click

        Const ALPHABET As String = "A,B,C,D,E,F,G,H,I,J,K,L,M,N,O,P,Q,R,S,T,U,V,W,X,Y,Z"
        ' This gives 26 one-letter strings, so UBound is 25 in every loop below.
        Dim chars As String() = ALPHABET.Split(",")

        Dim column As String = Nothing
        Dim level As Integer = 1

        Dim first As Long
        Dim second As Long
        Dim third As Long
        Dim index As Long = 0

        Dim settings As New XmlWriterSettings()
        settings.Encoding = Encoding.UTF8
        settings.Indent = True
        settings.NewLineOnAttributes = False
        settings.IndentChars = vbTab

        Try
            ' Create replaces any columns.xml already beside the program.
            Dim writer As XmlWriter = XmlWriter.Create(FILE_OUTPUT, settings)
            writer.WriteStartDocument()
            writer.WriteStartElement("columns")
            writer.WriteAttributeString("version", lstExcelVersion.Text)

            Do
                Select Case level
                    Case 1
                        For first = 0 To UBound(chars)
                            column = String.Format("{0}", chars(first))

                            writer.WriteStartElement("column")
                            writer.WriteAttributeString("index", index + 1)
                            writer.WriteAttributeString("letter", column)
                            writer.WriteEndElement()
                            index += 1
                        Next
                    Case 2
                        For first = 0 To UBound(chars)
                            For second = 0 To UBound(chars)
                                column = String.Format("{0}{1}", chars(first), chars(second))

                                writer.WriteStartElement("column")
                                writer.WriteAttributeString("index", index + 1)
                                writer.WriteAttributeString("letter", column)
                                writer.WriteEndElement()
                                index += 1

                                ' The check comes after the increment, so column MAX_COLUMNS is
                                ' written before leaving. For 256 that is column 26 + 230, which
                                ' is the pair I,V: "IV". Exit Do skips the level increment and
                                ' goes straight to closing the root.
                                If lstExcelVersion.SelectedIndex = 0 And index = MAX_COLUMNS Then
                                    Exit Do
                                End If
                            Next
                        Next
                    Case 3
                        For first = 0 To UBound(chars)
                            For second = 0 To UBound(chars)
                                For third = 0 To UBound(chars)
                                    column = String.Format("{0}{1}{2}", chars(first), chars(second), chars(third))

                                    writer.WriteStartElement("column")
                                    writer.WriteAttributeString("index", index + 1)
                                    writer.WriteAttributeString("letter", column)
                                    writer.WriteEndElement()
                                    index += 1

                                    ' This is reached only for the second version, because the
                                    ' first has already left at level 2. The stop at 16384 is 26 +
                                    ' 676 + 15682, which gives "XFD". With no version selected,
                                    ' neither check fires and all 18278 columns up to "ZZZ" are
                                    ' written.
                                    If lstExcelVersion.SelectedIndex = 1 And index = MAX_COLUMNS Then
                                        Exit Do
                                    End If
                                Next
                            Next
                        Next
                End Select

                ' Level 4 ends the loop, so three letters is the longest name.
                level += 1
            Loop Until level = 4

            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Flush()
            writer.Close()

            MsgBox("Creation of xml file completed. Please check" & vbCrLf & FILE_OUTPUT)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' This handles the loading of corresponding xml values based on letter index
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lstColumnIndex1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstColumnIndex1.SelectedIndexChanged
        ' The list holds 1..MAX_COLUMNS in order, so the zero-based position plus one is the
        ' column number.
        txtColumnLetter1.Text = GetColumn("index", lstColumnIndex1.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' This handles the reassignment of the index number if user manually types the Excel coulmn. It auto populates the correct xml index based on load of values
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtColumnLetter2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtColumnLetter2.TextChanged
        ' A letter that is not found or holds a quote makes GetColumn return Nothing. CLng turns
        ' that into 0, so the selection is cleared to -1. So is it for a found index beyond the
        ' list filled for the chosen version.
        Dim index As Integer = CLng(GetColumn("letter", txtColumnLetter2.Text.ToUpper))
        If index > lstColumnIndex2.Items.Count Then
            index = 0
        End If
        lstColumnIndex2.SelectedIndex = index - 1
    End Sub

    ''' <summary>
    ''' This method is used to fetch the value of excel column from xml source. 
    ''' Each column xml node has 2 attributes and no text node.
    ''' This method does not check for null cases. But if this function arises, its backed by a selection based fill system.
    ''' </summary>
    ''' <param name="by"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetColumn(ByVal by As String, ByVal value As String) As String
        Dim getBy As String = Nothing
        Dim columnValue As String = Nothing

        'A quote would break out of the XPath literal
        If InStr(value, "'") > 0 Then
            Return columnValue
        End If

        'Example:
        'column[@index='8']
        '<column index="8" letter="H" />
        Dim xpath As String = String.Format("column[@{0}='{1}']", by, value)

        'This opens up the input to specify which in which value is to be grabbed. Once entered, it throws exception
        Select Case by
            Case "index"
                getBy = "letter"
            Case "letter"
                getBy = "index"
        End Select

        ' A lookup made before the file is generated finds nothing.
        If Not File.Exists(FILE_OUTPUT) Then
            Return columnValue
        End If

        Dim doc As XmlDocument = New XmlDocument
        ' The file is read again on every lookup.
        doc.Load(FILE_OUTPUT)

        Dim root As XmlElement = doc.DocumentElement
        Dim node As XmlNode = root.SelectSingleNode(xpath)

        If node IsNot Nothing Then
            columnValue = node.Attributes(getBy).InnerText
        End If

        'Clean objects
        root = Nothing
        doc = Nothing

        Return columnValue
    End Function
End Class
