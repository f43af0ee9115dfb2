' Imports a text report that contains markup and returns its header fields and item rows as a
' structure; it also declares a typed DataSet with no tables, which holds only its name, namespace
' and schema-serialization handling. The import reads the file twice. The first pass matches
' fifteen labels in a fixed order and takes the text after each one with ReadText, or with
' ReadNextLine when the value sits on a later line. The second pass starts at the items label and
' turns at most one braced value per line into item fields with ReadItems. ReadItems and the
' import share the module field myPlanitItemPos, which the import resets before each line.
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient

Module s3Imports

    ''' <summary>
    ''' Cursor shared by the import's item loop and ReadItems. The import sets it to 1 before each
    ''' line, ReadItems moves it to the line length when it finds a value, and the import's inner
    ''' loop stops once it is no longer below the trimmed line length.
    ''' </summary>
    Public myPlanitItemPos As Integer = 1

    ''' <summary>
    ''' Holds the import result: header text from the first pass plus item rows from the second. A
    ''' field whose label is never reached stays Nothing.
    ''' </summary>
    Public Structure PlanitObj
        Public CUSTOMER As s3CUSTOMERDETAILS
        Public SALESPERSON As String
        Public RANGE As String
        Public CARCASE As String
        Public TRIM As String
        Public WORKTOP As String
        ''' <summary>
        ''' Grown with ReDim Preserve to the current row number, so the upper bound equals the last
        ''' row seen and slot 0 is never written. Read rows starting from index 1.
        ''' </summary>
        Public ITEMS() As s3ITEMS
    End Structure

    Public Structure s3CUSTOMERDETAILS
        Public NAME As String
        Public REF As String
        Public ADDRESS1 As String
        Public ADDRESS2 As String
        Public ADDRESS3 As String
        Public ADDRESS4 As String
        Public ADDRESS5 As String
        Public POSTCODE As String
        Public PHONE As String
        Public ORDERREF As String
    End Structure

    ''' <summary>
    ''' One item row. Its fields are filled in the column order QTY, CODE, HANDING, DESCRIPTION,
    ''' DIMENSION by a counter that wraps from 5 back to 1.
    ''' </summary>
    Public Structure s3ITEMS
        Friend QTY As Integer
        Friend CODE As String
        Friend HANDING As String
        Friend DESCRIPTION As String
        Friend DIMENSION As String
    End Structure




    ''' <summary>
    ''' Any exception, including failure to open the file, is caught at the end and shows the abort
    ''' message. The function then returns whatever fields were set before the failure.
    ''' </summary>
    Public Function PlanitImport(ByVal FileName As String) As PlanitObj

        Try
            Dim myPlanitReadLine As String = ""
            Dim f1 As New System.IO.StreamReader(FileName)
            Dim myPlanitReadLineCount As Integer = 1
            Dim myPlanitOK As Boolean = False
            Dim myPlanitKeyCounter As Short = 0
            Dim myFinished As Boolean = False
            Dim myPlanitReadNextLine As Boolean = True
            Dim myPlanitMaxKeywords As Short = 14
            ' Labels are searched strictly in this order, because only
            ' myKeywords(myPlanitKeyCounter) is tested against each line. A label that never
            ' appears therefore stops every later label from being read. Matching ignores case and
            ' needs only a substring, so the colon-less labels match any line that contains the
            ' word.
            Dim myKeywords(myPlanitMaxKeywords) As String
            myKeywords(0) = "range:"
            myKeywords(1) = "carcase"
            myKeywords(2) = "trim"
            myKeywords(3) = "worktop"
            myKeywords(4) = "customer:"
            myKeywords(5) = "customer ref:"
            myKeywords(6) = "address line 1:"
            myKeywords(7) = "address line 2:"
            myKeywords(8) = "address line 3:"
            myKeywords(9) = "address line 4:"
            myKeywords(10) = "address line 5:"
            myKeywords(11) = "phone:"
            myKeywords(12) = "order reference:"
            myKeywords(13) = "postcode:"
            myKeywords(14) = "salesperson:"
            ' Stores each found value at the same index as its label. The copy after the loop maps
            ' indexes to fields, which are not in label order; for example, index 13 is the
            ' postcode.
            Dim myKeywordsTxt(myPlanitMaxKeywords) As String
            Dim myPlanitKeywordPos As Integer
            If System.IO.File.Exists(FileName) Then
                Do
                    ' When the last value turned out to be another label, the current line is kept
                    ' instead of reading a new one, so the next label is tested against it.
                    If myPlanitReadNextLine Then
                        myPlanitReadLine = f1.ReadLine()
                    End If
                    If Not myPlanitOK Then
                        If InStr(1, myPlanitReadLine, myKeywords(myPlanitKeyCounter), CompareMethod.Text) Then
                            myPlanitKeywordPos = InStr(1, myPlanitReadLine, myKeywords(myPlanitKeyCounter), CompareMethod.Text)
                            ' ReadText starts just past the label. For example, with "range:"
                            ' found at position 4 in "\b range: Oak\b0", it starts at 10 and
                            ' returns "Oak".
                            Dim myPlanitText As String = ReadText(myPlanitReadLine, myPlanitKeywordPos + Len(myKeywords(myPlanitKeyCounter)))
                            Dim myPlanitTextOK As Boolean = False
                            Do
                                ' Empty text means the value sits on a later line, so lines are
                                ' read until one yields text or the file ends.
                                If myPlanitText = "" Then
                                    myPlanitReadLine = f1.ReadLine()
                                    If myPlanitReadLine Is Nothing Then Exit Do
                                    ' A line that starts with {, \ or } gets start 1, so
                                    ' ReadNextLine looks for text after a space. A plain line gets
                                    ' 0, so its text is taken from the first character.
                                    If Not Left(myPlanitReadLine, 1) = "{" And Not Left(myPlanitReadLine, 1) = "\" And Not Left(myPlanitReadLine, 1) = "}" Then
                                        myPlanitKeywordPos = 0
                                    Else
                                        myPlanitKeywordPos = 1
                                    End If
                                    myPlanitText = ReadNextLine(myPlanitReadLine, myPlanitKeywordPos)
                                Else
                                    ' Text containing a colon is taken to be the next label rather
                                    ' than a value. The value is stored empty and the line is held
                                    ' back for the next label.
                                    If InStr(1, myPlanitText, ":", CompareMethod.Text) > 0 Then
                                        myPlanitText = ""
                                        myPlanitReadNextLine = False
                                    Else
                                        myPlanitReadNextLine = True
                                    End If
                                    myKeywordsTxt(myPlanitKeyCounter) = myPlanitText
                                    ' After the last label (index 14) is filled, the pass ends
                                    ' even if lines remain.
                                    If myPlanitKeyCounter < myPlanitMaxKeywords Then
                                        myPlanitKeyCounter += 1
                                    Else
                                        myFinished = True
                                    End If
                                    myPlanitTextOK = True
                                End If
                            Loop Until myPlanitTextOK
                        End If
                    End If
                    myPlanitReadLineCount += 1
                Loop Until f1.Peek() < 0 Or myFinished = True
                f1.Close()
                PlanitImport.RANGE = myKeywordsTxt(0)
                PlanitImport.CARCASE = myKeywordsTxt(1)
                PlanitImport.TRIM = myKeywordsTxt(2)
                PlanitImport.WORKTOP = myKeywordsTxt(3)
                PlanitImport.CUSTOMER.NAME = myKeywordsTxt(4)
                PlanitImport.CUSTOMER.REF = myKeywordsTxt(5)
                PlanitImport.CUSTOMER.ADDRESS1 = myKeywordsTxt(6)
                PlanitImport.CUSTOMER.ADDRESS2 = myKeywordsTxt(7)
                PlanitImport.CUSTOMER.ADDRESS3 = myKeywordsTxt(8)
                PlanitImport.CUSTOMER.ADDRESS4 = myKeywordsTxt(9)
                PlanitImport.CUSTOMER.ADDRESS5 = myKeywordsTxt(10)
                PlanitImport.CUSTOMER.PHONE = myKeywordsTxt(11)
                PlanitImport.CUSTOMER.ORDERREF = myKeywordsTxt(12)
                PlanitImport.CUSTOMER.POSTCODE = myKeywordsTxt(13)
                PlanitImport.SALESPERSON = myKeywordsTxt(14)
            Else
                MsgBox("Error", MsgBoxStyle.Critical)
            End If

            ' Reopens the file from the start with a new reader. Header lines are read again but
            ' ignored until the items label appears.
            Dim f2 As New System.IO.StreamReader(FileName)
            Dim myStartItems As Boolean = False
            Dim myItemRowCounter As Short = 1
            Dim myItemCounter As Integer = 1
            Dim myPlanitFoundItems As Integer = 1
            Dim myKeywordTxt1 As String
            Dim myFinished2 As Boolean = False
            Dim myItemHitCounter As Short = 1
            Dim myItemDetailsCounter As Short = 1
            Dim myState As Boolean = False
            Dim mySecondItem As Boolean = False
            Dim myItemDetailsStart As Integer = 0
            Dim myFirstLine As Boolean = True
            If System.IO.File.Exists(FileName) Then
                Do
                    ' Reset for each line so that ReadItems scans the new line from its first
                    ' character.
                    myPlanitItemPos = 1
                    Do
                        myPlanitReadLine = f2.ReadLine()
                    Loop Until Not Trim(myPlanitReadLine) = "\cell" And Not Trim(myPlanitReadLine) = "\trowd"
                    If Not myStartItems Then
                        ' The line after the one holding "items:" is read and discarded, so
                        ' processing begins on the line after that.
                        If InStr(1, myPlanitReadLine, "items:", CompareMethod.Text) Then
                            myStartItems = True
                            myPlanitReadLine = f2.ReadLine()
                        End If
                    End If
                    If myStartItems Then
                        ' Until the first value is found, every line is parsed. After that, a
                        ' "\row" line closes the current row, moves to the next row number and is
                        ' not itself parsed.
                        If myState Then
                            If Trim(myPlanitReadLine) = "\row" Then
                                myItemRowCounter += 1
                                myFirstLine = False
                            Else
                                myFirstLine = True
                            End If
                        End If
                        If myFirstLine Then
                            Do
                                ' For example, "{\f1 2}" gives "2", so with hit counter 1 the
                                ' row's QTY becomes 2. The next four value lines fill CODE,
                                ' HANDING, DESCRIPTION and DIMENSION in turn.
                                myKeywordTxt1 = ReadItems(Trim(myPlanitReadLine), myPlanitItemPos)
                                If Not myKeywordTxt1 = "" Then
                                    myState = True
                                    myItemDetailsCounter = 0
                                    Try
                                        ' Runs on every value and keeps earlier rows while sizing
                                        ' the array to the current row number.
                                        ReDim Preserve PlanitImport.ITEMS(myItemRowCounter)
                                        If myItemHitCounter = 1 Then
                                            ' CInt throws on non-numeric text. The handler below
                                            ' reports it, this field stays unset and the counter
                                            ' still advances.
                                            PlanitImport.ITEMS(myItemRowCounter).QTY = CInt(myKeywordTxt1)
                                        End If
                                        If myItemHitCounter = 2 Then
                                            PlanitImport.ITEMS(myItemRowCounter).CODE = myKeywordTxt1
                                        End If
                                        If myItemHitCounter = 3 Then
                                            PlanitImport.ITEMS(myItemRowCounter).HANDING = myKeywordTxt1
                                        End If
                                        If myItemHitCounter = 4 Then
                                            PlanitImport.ITEMS(myItemRowCounter).DESCRIPTION = myKeywordTxt1
                                        End If
                                        If myItemHitCounter = 5 Then
                                            PlanitImport.ITEMS(myItemRowCounter).DIMENSION = myKeywordTxt1
                                        End If
                                    Catch ex As Exception
                                        s3GBCode.cMsgBoxOK("Ok", "There was an Error with this item. It was skipped.", "Item Error", False, False)
                                    End Try
                                    ' Wraps after 5 so the sixth value starts again at QTY. The
                                    ' counter is not tied to "\row", so columns stay aligned only
                                    ' while each row yields five values or counted empty cells.
                                    myItemHitCounter += 1
                                    If myItemHitCounter >= 6 Then
                                        myItemHitCounter = 1
                                    End If
                                Else
                                    ' Once items have started, a line with no value still counts
                                    ' as a column, so an empty cell keeps the later columns in
                                    ' place.
                                    If myState Then
                                        myItemHitCounter += 1
                                        If myItemHitCounter >= 6 Then
                                            myItemHitCounter = 1
                                        End If
                                    End If
                                    ' Moves the cursor to the end of the line so the inner loop
                                    ' ends. Together with ReadItems setting it on a hit, this
                                    ' limits each line to at most one value.
                                    myPlanitItemPos = Len(myPlanitReadLine)
                                End If
                            Loop While myPlanitItemPos < Len(Trim(myPlanitReadLine))
                        End If
                    End If
                Loop Until f2.Peek() < 0 Or myFinished2
                f2.Close()
            Else
                MsgBox("Error", MsgBoxStyle.Critical)
            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Reading the Planit Report File. Import Aborted.", "Error", False, False)
        End Try

    End Function

    ''' <summary>
    ''' Finds the first space at or after myStart whose next character is not {, } or \. It returns
    ''' the text after that space, up to but not including the next such character, with inner
    ''' spaces kept. For "x: Oak Shaker\b0" started after the colon, the result is "Oak Shaker". It
    ''' returns an empty string when no such space exists.
    ''' </summary>
    Public Function ReadText(ByVal myText As String, ByVal myStart As Integer) As String

        ReadText = ""
        Dim myOK As Boolean = False

        For c As Integer = myStart To Len(myText)
            If Mid(myText, c, 1) = " " Then
                ' A space followed by a markup character is passed over. In "\b \i Oak" the first
                ' space is followed by \ and skipped, and the second yields "Oak".
                If Not Mid(myText, c + 1, 1) = "{" And Not Mid(myText, c + 1, 1) = "}" And Not Mid(myText, c + 1, 1) = "\" Then
                    For c1 As Integer = c + 1 To Len(myText)
                        If Not Mid(myText, c1, 1) = "{" And Not Mid(myText, c1, 1) = "}" And Not Mid(myText, c1, 1) = "\" Then
                            ReadText &= Mid(myText, c1, 1)
                        Else
                            Exit For
                        End If
                    Next
                    myOK = True
                End If
            End If
            If myOK Then
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Chooses its mode from the line's first character. For a plain line with myStart 0, it
    ''' collects from position 1 up to the first {, } or \, so "12 High St\par" gives "12 High St".
    ''' For a line starting with markup, it behaves like ReadText. An empty line returns an empty
    ''' string, so the caller reads on.
    ''' </summary>
    Public Function ReadNextLine(ByVal myText As String, ByVal myStart As Integer) As String

        ReadNextLine = ""
        Dim myOK As Boolean = False

        For c As Integer = myStart To Len(myText)

            ' Tests the line's first character rather than the one at c, so the mode stays fixed
            ' for the whole scan.
            If Not Left(myText, 1) = "{" And Not Left(myText, 1) = "\" And Not Left(myText, 1) = "}" Then

                ' With myStart 0 this checks character 1, which this branch has already found is
                ' not markup, so the first pass of the loop collects the leading text.
                If Not Mid(myText, c + 1, 1) = "{" And Not Mid(myText, c + 1, 1) = "}" And Not Mid(myText, c + 1, 1) = "\" Then
                    For c1 As Integer = c + 1 To Len(myText)
                        If Not Mid(myText, c1, 1) = "{" And Not Mid(myText, c1, 1) = "}" And Not Mid(myText, c1, 1) = "\" Then
                            ReadNextLine &= Mid(myText, c1, 1)
                        Else
                            Exit For
                        End If
                    Next
                    myOK = True
                End If

            Else

                If Mid(myText, c, 1) = " " Then
                    If Not Mid(myText, c + 1, 1) = "{" And Not Mid(myText, c + 1, 1) = "}" And Not Mid(myText, c + 1, 1) = "\" Then
                        For c1 As Integer = c + 1 To Len(myText)
                            If Not Mid(myText, c1, 1) = "{" And Not Mid(myText, c1, 1) = "}" And Not Mid(myText, c1, 1) = "\" Then
                                ReadNextLine &= Mid(myText, c1, 1)
                            Else
                                Exit For
                            End If
                        Next
                        myOK = True
                    End If
                End If

            End If

            If myOK Then
                Exit For
            End If

        Next

    End Function

    ''' <summary>
    ''' Finds the first { at or after myStart and then the first space after it. It returns the text
    ''' from that space up to but not including the line's last character, trimmed. For "{\f1 Base
    ''' unit}" (length 15) the space is at 5, ten characters are taken, and the result is "Base
    ''' unit". It returns "" when no { is followed by a space, leaving myPlanitItemPos unchanged.
    ''' </summary>
    Public Function ReadItems(ByVal myText As String, ByVal myStart As Integer) As String

        ReadItems = ""
        Dim myOK As Boolean = False
        Dim mySkipItem As Boolean = False
        Dim mySearch As Short = 0

        For c As Integer = myStart To Len(myText)
            If Mid(myText, c, 1) = "{" Then
                For c1 As Integer = c To Len(myText)
                    If Mid(myText, c1, 1) = " " Then
                        ' The length is the line length minus the space position, which drops
                        ' exactly the line's last character. Any earlier closing brace stays in
                        ' the value.
                        mySearch = Len(myText)
                        mySearch -= c1
                        ReadItems = Mid(myText, c1, mySearch)
                        myOK = True
                        Exit For
                    Else
                        Continue For
                    End If
                Next
            Else
                myOK = False
            End If
            If myOK Then
                ' Moving the shared cursor to the line end tells the import's inner loop that this
                ' line is finished.
                myPlanitItemPos = Len(myText)
                Exit For
            End If
        Next

        ReadItems = Trim(ReadItems)

    End Function

End Module

''' <summary>
''' Typed DataSet with no tables or relations. It carries the name and namespace set in InitClass
''' and the schema handling needed for binary, XML and designer serialization.
''' </summary>
<System.Serializable(), _
 System.ComponentModel.Design.HelpKeyword("vs.data.DataSet"), _
 System.ComponentModel.DesignerCategory("code"), _
 System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 System.Xml.Serialization.XmlRoot("S3MSDataSet"), _
 System.Xml.Serialization.XmlSchemaProvider("GetTypedDataSetSchema"), _
 System.ComponentModel.ToolboxItem(True)> _
Public Class S3MSDataSet
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Defaults to IncludeSchema. InitClass sets it again and Clone copies it to the new instance.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' InitClass runs between BeginInit and EndInit. The handlers added next call InitVars when
        ' a table or relation is removed.
        Me.BeginInit()
        Me.InitClass()

        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' On a binary payload only the handlers and InitVars are needed. Otherwise the schema
        ' string stored under "XmlSchema" is either merged in through a temporary DataSet
        ' (IncludeSchema) or read directly, and GetSerializationData then loads the data.
        MyBase.New(info, context, False)
        If (MyClass.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (MyClass.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reads the schema into a separate DataSet, copies its top-level properties, then
            ' merges with MissingSchemaAction.Add so its tables and relations are added to this
            ' instance.
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.Browsable(True), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from designer serialization. Together with ShouldSerializeTables returning False,
    ''' this keeps the designer from writing the tables out.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Hidden from designer serialization, paired with ShouldSerializeRelations returning False.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Repeats the constructor's BeginInit, InitClass and EndInit sequence without attaching the
    ''' change handlers.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As System.Data.DataSet
        ' The base clone copies the schema. InitVars then rebinds fields on the copy, and the mode
        ' held in the private field is copied across.
        Dim cln As S3MSDataSet = CType(MyBase.Clone, S3MSDataSet)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        ' With IncludeSchema, the instance is reset, the XML (schema included) is read into a
        ' temporary DataSet, and that DataSet's properties and contents are merged in. Otherwise
        ' the XML is read into this instance directly.
        If (MyClass.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        ' Writes the schema to memory and rewinds to position 0 so XmlSchema.Read parses it from
        ' the start.
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' Binds nothing because there are no typed tables, yet it is still called after loads, clones
    ''' and removals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "S3MSDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/S3MSDataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals trigger InitVars; added tables or relations need no action.
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        ' Supplies the schema for the type named in XmlSchemaProvider: a sequence holding xs:any
        ' for this dataset's namespace. It adds this dataset's schema to the set unless a
        ' byte-identical one already exists for the same target namespace.
        Dim ds As S3MSDataSet = New S3MSDataSet()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Equal lengths act as a quick filter. The loop then compares byte by byte and
                    ' stops at the first difference, so reaching the end of s1 means the two
                    ' written schemas are identical.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when no schema in the set matched, including when the target namespace was not
        ' present at all.
        xs.Add(dsSchema)
        Return type
    End Function
End Class
