' Stores the application's folder and delimiter settings as child elements of a PARAMETERS root in
' a Config.xml file, and writes a default file on construction when none exists. Every property
' getter reloads the file through getXmlNode and every setter rewrites it through setXmlNode, so
' nothing is cached between calls and changes made by other instances show up at once.
' setDefaultConfig builds the template text in the shared sXml field and hands it to WriteFile;
' ReadFile also fills sXml. A setter persists its value only when the file already holds that
' property's element.
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml

Namespace Config
    Public Class clsConfig
        ''' <summary>
        ''' Full path of Config.xml, fixed by the constructor; every read and write goes through it.
        ''' </summary>
        Private mvarConfigFilePath As String = ""
        Private mvarDefaultFileProperty As Integer = 0 ' default = 1: xls,0: txt
        Private mvarRowDelimiter As String = ""
        Private mvarColumnDelimiter As String = ""

        ''' <summary>
        ''' Config folder used when the constructor receives a blank path. Every getter overwrites
        ''' its field with the file's text, so a getter returns an empty string, not the startup
        ''' path, when its element is missing; no getter returns these startup-path initial values.
        ''' </summary>
        Private mvarFilePath As String = Application.StartupPath
        Private mvarFilePathDataTransformation As String = Application.StartupPath
        Private mvarFilePathDescriptiveAnalysis As String = Application.StartupPath
        Private mvarFilePathDiversityAnalysis As String = Application.StartupPath
        Private mvarFilePathMerge As String = Application.StartupPath
        Private mvarFileDifAmongPopulations As String = Application.StartupPath
        Private mvarImportFileFilePath As String = Application.StartupPath
        Private mvarFilePathSaveAs As String = Application.StartupPath
        Private mvarFilePathMetaboliteDataInput As String = Application.StartupPath
        Private mvarFilePathMetaboliteDataOutput As String = Application.StartupPath
        Private mvarFilePathMergeDistanceMatrix As String = Application.StartupPath
        Private mvarFilePathObdefenMartinovDataInput As String = Application.StartupPath
        Private mvarFilePathObdefenMartinovDataOutput As String = Application.StartupPath

        ''' <summary>
        ''' A Nothing sPath throws at Trim. An existing Config.xml is kept as it is, even if it
        ''' lacks elements or is not valid XML; only a missing file is replaced by the template.
        ''' </summary>
        Public Sub New(ByVal sPath As String)
            If sPath.Trim().Length > 0 Then mvarFilePath = sPath
            mvarConfigFilePath = mvarFilePath + "\Config.xml"
            If Not File.Exists(mvarConfigFilePath) Then setDefaultConfig()
        End Sub
        Public Property FilePathMergeDistanceMatrix() As String
            Get
                ' Reads from disk on each access instead of returning the stored field; every
                ' property in this class follows the same read-through, write-through pattern.
                mvarFilePathMergeDistanceMatrix = getXmlNode("FILEPATHMERGEDISTANCEMATRIX")
                Return mvarFilePathMergeDistanceMatrix
            End Get
            Set(ByVal Value As String)
                mvarFilePathMergeDistanceMatrix = Value
                setXmlNode("FILEPATHMERGEDISTANCEMATRIX", Value)
            End Set
        End Property

        Public Property RowDelimiter() As String
            Get
                mvarRowDelimiter = getXmlNode("ROWDELIMITER")
                Return mvarRowDelimiter
            End Get
            Set(ByVal Value As String)
                mvarRowDelimiter = Value
                setXmlNode("ROWDELIMITER", Value)
            End Set
        End Property
        Public Property FilePathObdefenMartinovDataOutput() As String
            Get
                mvarFilePathObdefenMartinovDataOutput = getXmlNode("FILEPATHObdefenMartinovDATAOUTPUT")
                Return mvarFilePathObdefenMartinovDataOutput
            End Get
            Set(ByVal Value As String)
                mvarFilePathObdefenMartinovDataOutput = Value
                setXmlNode("FILEPATHObdefenMartinovDATAOUTPUT", Value)
            End Set
        End Property
        Public Property FilePathObdefenMartinovDataInput() As String
            Get
                mvarFilePathObdefenMartinovDataInput = getXmlNode("FILEPATHObdefenMartinovDATAINPUT")
                Return mvarFilePathObdefenMartinovDataInput
            End Get
            Set(ByVal Value As String)
                mvarFilePathObdefenMartinovDataInput = Value
                setXmlNode("FILEPATHObdefenMartinovDATAINPUT", Value)
            End Set
        End Property
        Public Property FilePathMetaboliteDataInput() As String
            Get
                mvarFilePathMetaboliteDataInput = getXmlNode("FILEPATHMETABOLITEDATAINPUT")
                Return mvarFilePathMetaboliteDataInput
            End Get
            Set(ByVal Value As String)
                mvarFilePathMetaboliteDataInput = Value
                setXmlNode("FILEPATHMETABOLITEDATAINPUT", Value)
            End Set
        End Property
        Public Property FilePathMetaboliteDataOutput() As String
            Get
                mvarFilePathMetaboliteDataOutput = getXmlNode("FILEPATHMETABOLITEDATAOUTPUT")
                Return mvarFilePathMetaboliteDataOutput
            End Get
            Set(ByVal Value As String)
                mvarFilePathMetaboliteDataOutput = Value
                setXmlNode("FILEPATHMETABOLITEDATAOUTPUT", Value)
            End Set
        End Property
        Public Property ColumnDelimiter() As String
            Get
                mvarColumnDelimiter = getXmlNode("COLUMNDELIMITER")
                Return mvarColumnDelimiter
            End Get
            Set(ByVal Value As String)
                mvarColumnDelimiter = Value
                setXmlNode("COLUMNDELIMITER", Value)
            End Set
        End Property

        Public Property DefaultFileProperty() As Integer
            Get
                Dim sValue As String = getXmlNode("DEFAULTFILEPROPERTY")
                ' sValue converts to Integer implicitly, so "1" gives 1, an empty or missing
                ' element gives 0, and non-numeric text such as "x" makes the getter throw.
                If sValue.Length > 0 Then mvarDefaultFileProperty = sValue Else mvarDefaultFileProperty = 0
                Return mvarDefaultFileProperty
            End Get
            Set(ByVal Value As Integer)
                mvarDefaultFileProperty = Value
                ' The Integer is passed as its decimal text, so 1 is stored as "1".
                setXmlNode("DEFAULTFILEPROPERTY", Value)
            End Set
        End Property

        Public Property FilePathDataTransformation() As String
            Get
                mvarFilePathDataTransformation = getXmlNode("FILEPATHDATATRANSFORMATION")
                Return mvarFilePathDataTransformation
            End Get
            Set(ByVal Value As String)
                mvarFilePathDataTransformation = Value
                setXmlNode("FILEPATHDATATRANSFORMATION", Value)
            End Set
        End Property
        Public Property FilePathDescriptiveAnalysis() As String
            Get
                mvarFilePathDescriptiveAnalysis = getXmlNode("FILEPATHDESCRIPTIVEANALYSIS")
                Return mvarFilePathDescriptiveAnalysis
            End Get
            Set(ByVal Value As String)
                mvarFilePathDescriptiveAnalysis = Value
                setXmlNode("FILEPATHDESCRIPTIVEANALYSIS", Value)
            End Set
        End Property

        Public Property FilePathDiversityAnalysis() As String
            Get
                mvarFilePathDiversityAnalysis = getXmlNode("FILEPATHDIVERSITYANALYSIS")
                Return mvarFilePathDiversityAnalysis
            End Get
            Set(ByVal Value As String)
                mvarFilePathDiversityAnalysis = Value
                setXmlNode("FILEPATHDIVERSITYANALYSIS", Value)
            End Set
        End Property
        Public Property FileDifAmongPopulations() As String
            Get
                ' The element name is FILEPATHDIFAMONGPOPULATION, singular, unlike the property
                ' name.
                mvarFileDifAmongPopulations = getXmlNode("FILEPATHDIFAMONGPOPULATION")
                Return mvarFileDifAmongPopulations
            End Get
            Set(ByVal Value As String)
                mvarFileDifAmongPopulations = Value
                setXmlNode("FILEPATHDIFAMONGPOPULATION", Value)
            End Set
        End Property
        Public Property FilePathMerge() As String
            Get
                mvarFilePathMerge = getXmlNode("FILEPATHMERGE")
                Return mvarFilePathMerge
            End Get
            Set(ByVal Value As String)
                mvarFilePathMerge = Value
                setXmlNode("FILEPATHMERGE", Value)
            End Set
        End Property
        Public Property FilePath() As String
            Get
                mvarFilePath = getXmlNode("FILEPATH")
                Return mvarFilePath
            End Get
            Set(ByVal Value As String)
                mvarFilePath = Value
                setXmlNode("FILEPATH", Value)
            End Set
        End Property
        Public Property ImportFileFilePath() As String
            Get
                mvarImportFileFilePath = getXmlNode("FILEPATHIMPORTFILE")
                Return mvarImportFileFilePath
            End Get
            Set(ByVal value As String)
                mvarImportFileFilePath = value
                setXmlNode("FILEPATHIMPORTFILE", value)
            End Set
        End Property
        Public Property FilePathSaveAs() As String
            Get
                mvarFilePathSaveAs = getXmlNode("FILEPATHSAVEAS")
                Return mvarFilePathSaveAs
            End Get
            Set(ByVal Value As String)
                mvarFilePathSaveAs = Value
                setXmlNode("FILEPATHSAVEAS", Value)
            End Set
        End Property
        ''' <summary>
        ''' Reads the Config.xml chosen at construction on every call. Any failure, such as
        ''' a missing file, unreadable XML or an absent element, yields an empty string.
        ''' </summary>
        Private Function getXmlNode(ByVal sNode As String) As String
            Dim functionReturnValue As String = ""
            Dim xDoc As New XmlDocument
            Dim xNode As XmlNode

            Dim sPath As String
            sPath = mvarConfigFilePath
            Try
                Dim xPath As String

                xDoc.Load(sPath)
                ' XPath element names are case-sensitive, so each property's key must match the
                ' element name in the file exactly, including the mixed-case ObdefenMartinov keys.
                xPath = "PARAMETERS/" + sNode
                xNode = xDoc.SelectSingleNode(xPath)

                If Not xNode Is Nothing Then
                    ' Because of the trim, a delimiter stored as only spaces or a tab reads back
                    ' as an empty string.
                    functionReturnValue = xNode.InnerText.Trim & ""
                End If

            Catch ex As Exception
            End Try
            Return functionReturnValue

        End Function
        ''' <summary>
        ''' Unlike getXmlNode, this has no error handling: a malformed file makes Load throw. A
        ''' missing file is first regenerated from the template.
        ''' </summary>
        Public Sub setXmlNode(ByVal sNode As String, ByVal value As String)
            Dim functionReturnValue As String = ""
            Dim xDoc As New XmlDocument
            Dim xNode As XmlNode

            Dim sPath As String
            sPath = mvarConfigFilePath
            If Not File.Exists(sPath) Then setDefaultConfig()

            xDoc.Load(sPath)

            Dim xPath As String = "PARAMETERS/" + sNode
            xNode = xDoc.SelectSingleNode(xPath)

            ' When the element is absent, nothing is saved and no error is raised. The template
            ' holds only FILEPATH, FILEPATHIMPORTFILE, FILEPATHSAVEAS, DEFAULTFILEPROPERTY,
            ' ROWDELIMITER, COLUMNDELIMITER and OTHER, so on a fresh file the other setters leave
            ' the file unchanged and their getters keep returning an empty string.
            If Not xNode Is Nothing Then
                xNode.InnerText = value
                ' Each save rewrites the whole file from the document that was just loaded.
                xDoc.Save(sPath)
            End If

        End Sub
        ''' <summary>
        ''' Overwrites any existing Config.xml, so calling it resets every stored setting to the
        ''' template.
        ''' </summary>
        Public Sub setDefaultConfig()
            Dim sPath As String
            Dim sb As New System.Text.StringBuilder
            With sb
                .Append("<?xml version='1.0' encoding='utf-8'?>").Append(vbNewLine)
                .Append("<PARAMETERS>").Append(vbNewLine)
                ' Escape turns characters such as & and < in the startup path into entities, so
                ' the generated text stays well-formed XML.
                .Append("<FILEPATH>" & System.Security.SecurityElement.Escape(Application.StartupPath) & "</FILEPATH>").Append(vbNewLine)
                .Append("<FILEPATHIMPORTFILE>" & System.Security.SecurityElement.Escape(Application.StartupPath) & "</FILEPATHIMPORTFILE>").Append(vbNewLine)
                .Append("<FILEPATHSAVEAS>" & System.Security.SecurityElement.Escape(Application.StartupPath) & "</FILEPATHSAVEAS>").Append(vbNewLine)
                .Append("<DEFAULTFILEPROPERTY>0</DEFAULTFILEPROPERTY>").Append(vbNewLine)
                .Append("<ROWDELIMITER></ROWDELIMITER>").Append(vbNewLine)
                .Append("<COLUMNDELIMITER></COLUMNDELIMITER>").Append(vbNewLine)
                .Append("<OTHER></OTHER>").Append(vbNewLine)
                .Append("</PARAMETERS>").Append(vbNewLine)
            End With
            ' WriteFile writes whatever sXml holds at the moment it runs.
            sXml = sb.ToString
            sb = Nothing

            sPath = mvarConfigFilePath
            WriteFile(sPath)

        End Sub
        ''' <summary>
        ''' Starts as Nothing, and only setDefaultConfig or ReadFile fill it; calling WriteFile
        ''' before either leaves an empty file.
        ''' </summary>
        Private sXml As String
        ''' <summary>
        ''' Writes sXml to whatever path it is given, not only to the config path.
        ''' </summary>
        Public Sub WriteFile(ByVal fileConfig As String)
            ' Deleting first matters because OpenOrCreate does not truncate: writing shorter text
            ' into a longer existing file would leave the old tail after it.
            If File.Exists(fileConfig) Then
                File.Delete(fileConfig)
            End If
            Dim TextWrite As StreamWriter
            Dim aFile As New FileStream(fileConfig, FileMode.OpenOrCreate, FileAccess.Write, FileShare.ReadWrite)
            TextWrite = New StreamWriter(aFile)
            TextWrite.Write(sXml)
            TextWrite.Close()
            aFile.Close()
        End Sub
        ''' <summary>
        ''' Replaces sXml with the full text of Config.xml under mvarFilePath. Nothing is parsed.
        ''' </summary>
        Public Sub ReadFile()
            Dim TextRead As StreamReader
            ' Throws when Config.xml has been removed since construction; unlike setXmlNode, it
            ' does not recreate the file.
            Dim aFile As New FileStream(mvarConfigFilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
            TextRead = New StreamReader(aFile)
            sXml = TextRead.ReadToEnd
            TextRead.Close()
            aFile.Close()
        End Sub
    End Class

End Namespace
