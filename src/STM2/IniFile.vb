''' <summary>
''' Reads a whole INI file once, at construction. If the file does not exist, isopen stays False and
''' sections stays Nothing.
''' </summary>
Class iniFile
    Dim msFileName As String ' holds the open file pathname

    Public isopen As Boolean = False
    Private empty As Boolean = True
    Public sections() As iniSection = Nothing

    ' Constructor
    Public Sub New(ByVal filename As String)
        Dim iPos As Integer
        Dim cursec As Integer
        Dim curname As String
        Dim curvalue As String
        Dim lines As String()

        ' If the "filename" file exists, open it
        If IO.File.Exists(filename) Then
            msFileName = filename

            ' Read entire file as an array of lines
            lines = IO.File.ReadAllLines(msFileName)
            iPos = 0
            ' Lines before the first section header are skipped; name=value lines are read only
            ' inside the inner section loop.
            While iPos < lines.Length
                Dim line As String = lines(iPos).Trim()
                ' The beginning of a section is marked with [sectionname]
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    ' Add a new section
                    curname = line.Substring(1, line.Length - 2)
                    cursec = Me.addSection(curname)
                    iPos = iPos + 1
                    While iPos < lines.Length
                        line = lines(iPos).Trim()
                        ' Another section?
                        If line.StartsWith("[") Then
                            Exit While ' yes, next section
                        End If
                        Dim index As Integer = line.IndexOf("=")
                        ' Is this a name=value item?
                        If index > 0 Then ' yes, add it to the current section
                            curname = line.Substring(0, index).Trim()
                            curvalue = line.Substring(index + 1)
                            sections(cursec).add(curname, curvalue)
                        Else
                            ' Otherwise maybe it's garbage - no action
                        End If
                        iPos = iPos + 1
                    End While

                Else
                    iPos = iPos + 1
                End If
            End While
            isopen = True
        Else
            msFileName = ""
        End If

    End Sub

    ''' <summary>
    ''' Returns deft when the section or key is missing, when the value is empty, or when the text
    ''' is not a valid Single. CSng parses the text with the current culture's number format.
    ''' </summary>
    Public Function ReadIniSingle(ByRef Section As String, ByRef KeyName As String, ByRef deft As Single) As Single
        Dim FetchedString As String
        Dim retval As Single = deft

        Try
            FetchedString = findItem(Section, KeyName, deft)
            If FetchedString.Length > 0 Then retval = CSng(FetchedString)
        Catch ex As Exception
            ' nothing yet
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Text that is not numeric or lies outside the Short range falls back to deft.
    ''' </summary>
    Public Function ReadIniInt(ByRef Section As String, ByRef KeyName As String, ByRef deft As Short) As Short
        Dim FetchedString As String
        Dim retval As Short = deft

        Try
            FetchedString = findItem(Section, KeyName, deft)
            If FetchedString.Length > 0 Then retval = CShort(FetchedString)
        Catch ex As Exception
            ' nothing yet
        End Try
        Return retval
    End Function

    Public Function ReadIniBool(ByRef Section As String, ByRef KeyName As String, ByRef deft As String) As Boolean
        Dim FetchedString As String
        Dim vals() As String
        Dim result As Boolean = False

        FetchedString = ReadIniStr(Section, KeyName, deft)
        ' Get only the first words separated by spaces
        vals = FetchedString.Split(" ")
        ' Only the first character decides the result: 1, T, Y or O, in either case, give True,
        ' and anything else, an empty text too, gives False.
        Select Case UCase(Left(FetchedString, 1))
            Case "1", "T", "Y", "O"
                result = True
            Case "0", "F", "N"
                result = False
            Case Else
                result = False
        End Select
        Return result
    End Function

    ''' <summary>
    ''' An empty value in the file is treated like a missing key and returns deft.
    ''' </summary>
    Public Function ReadIniStr(ByRef Section As String, ByRef KeyName As String, ByRef deft As String) As String
        Dim FetchedString As String
        Dim retval As String = deft

        Try
            FetchedString = findItem(Section, KeyName, deft)
            If FetchedString.Length > 0 Then retval = FetchedString
        Catch ex As Exception
            ' nothing
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' element is 1-based. For example, "a,b,c" with delim "," and element 2 gives "b". Only the
    ''' first character of delim is used. An element beyond the word count returns deft, and zero or
    ''' a negative element fails the index and also returns deft.
    ''' </summary>
    Public Function ReadIniStr(ByRef Section As String, ByRef KeyName As String, ByRef deft As String, _
                               ByVal element As Integer, ByVal delim As String) As String
        Dim FetchedString As String
        Dim words As String()
        Dim retval As String = deft

        Try
            FetchedString = findItem(Section, KeyName, deft)
            If FetchedString.Length > 0 Then
                ' Get only the first words separated by delimeter
                words = FetchedString.Split(CChar(delim))
                If element <= words.Length Then
                    retval = words(element - 1)
                End If
            End If
        Catch ex As Exception
            ' nothing
        End Try
        Return retval
    End Function

    ' Methods
    Private Function addSection(ByVal name As String) As Integer
        If IsNothing(sections) Then
            ReDim sections(0)
        Else
            ReDim Preserve sections(sections.Length)
        End If
        sections(sections.Length - 1) = New iniSection(name)
        addSection = sections.Length - 1
    End Function
    ' findSection - Utility that searches in the sections array by section name,
    '               and returns its index (or -1)
    Function findSection(ByVal name As String) As Integer
        Dim i As Integer = 0
        While i < sections.Length AndAlso Not sections(i).name.Equals(name)
            i = i + 1
        End While
        If i >= sections.Length Then
            i = -1
        End If
        findSection = i
    End Function

    ''' <summary>
    ''' Any failure, including a missing section list or a section with no items, returns
    ''' defaultValue.
    ''' </summary>
    Function findItem(ByVal sectionName As String, ByVal itemName As String, ByVal defaultValue As String) As String
        ' Given the names of a section and an item, get the item value
        ' Returns the default value if the section or item was not found.
        Dim sectionIndex As Integer
        Dim ret As String

        Try
            sectionIndex = Me.findSection(sectionName)
            If sectionIndex >= 0 Then
                ret = sections(sectionIndex).find(itemName, defaultValue)
            Else
                ret = defaultValue
            End If
        Catch ex As Exception
            ret = defaultValue
        End Try
        findItem = ret
    End Function
    Public Function WriteIniStr(ByRef Section As String, ByRef KeyName As String, ByRef TextString As String) As Short
    End Function
End Class 'iniFile

''' <summary>
''' One name=value pair from a section.
''' </summary>
Public Class iniItem
    '***********************************
    ' iniItem and methods
    '***********************************
    Public name As String
    Public value As String

    Sub New(ByVal name_ As String, ByVal value_ As String)
        name = name_
        value = value_
    End Sub

    Overrides Function toString() As String
        ' Produces one file line, e.g. name "x" with value "5" gives "x=5" plus a newline.
        toString = name + "=" + value + vbNewLine
    End Function

End Class 'iniItem

''' <summary>
''' A named section. items stays Nothing until the first add.
''' </summary>
Public Class iniSection
    '***********************************
    ' iniSection and methods
    '***********************************

    Public name As String
    Public items() As iniItem
    ' Constructor
    Sub New(ByVal name As String)
        Me.name = name
    End Sub

    Sub add(ByVal name As String, ByVal value As String)
        Dim theItem As iniItem

        theItem = New iniItem(name, value)
        If IsNothing(Me.items) Then
            ReDim Me.items(0)
        Else
            ReDim Preserve Me.items(Me.items.Length)
        End If
        Me.items(Me.items.Length - 1) = theItem
    End Sub

    ''' <summary>
    ''' Returns the first exact, case-sensitive match, or "" when the key is absent, so an empty
    ''' value and a missing key look the same.
    ''' </summary>
    Overloads Function find(ByVal name As String) As String
        Dim i As Integer = 0
        Dim retval As String = ""

        While i < Me.items.Length AndAlso Not Me.items(i).name.Equals(name)
            i = i + 1
        End While
        If i < Me.items.Length Then
            retval = Me.items(i).value
        End If
        find = retval
    End Function

    Overloads Function find(ByVal name As String, ByVal defaultValue As String) As String
        Dim i As Integer = 0
        Dim value As String

        While i < Me.items.Length AndAlso Not Me.items(i).name.Equals(name)
            i = i + 1
        End While
        If i < Me.items.Length Then
            value = Me.items(i).value
        Else
            value = defaultValue
        End If
        find = value
    End Function

    ' Automatically called when used in a string context
    Overrides Function ToString() As String
        Dim retval As String

        ' Produces the header line followed by one line per item, e.g. "[Axis]" then "x=5".
        retval = "[" + Me.name + "]" + vbNewLine
        If Not IsNothing(Me.items) Then
            For Each item As iniItem In Me.items
                retval += item.toString()
            Next
        End If
        ToString = retval
    End Function


End Class 'iniSection
