Imports System.Globalization
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the program sets at its start (VAT.clsApp.main): culture en-US; and the made-up data
''' files the tests read, written in the program's data-file format.
''' </summary>
Public Module TestEnvironment
    Public Sub UseProgramCulture()
        Dim oCulture As New CultureInfo("en-US")
        CultureInfo.DefaultThreadCurrentCulture = oCulture
        Thread.CurrentThread.CurrentCulture = oCulture
    End Sub

    ''' <summary>
    ''' A new empty folder, with the trailing "\" that Common's file listing needs.
    ''' </summary>
    Public Function NewFolder() As String
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "vat" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        Return sFolder & IO.Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' Writes a data file: rows are "name,v1,...". Binary rows go to DATAENTRY, other types'
    ''' 0/1 rows to DATADECODE; matrix lines are the resamples.
    ''' </summary>
    Public Function WriteDataFile(ByVal sFolder As String, ByVal sName As String, ByVal arrColumns() As String,
                                  ByVal arrRows() As String, Optional ByVal arrMatrix() As String = Nothing,
                                  Optional ByVal iDataType As Integer = 2, Optional ByVal arrDecode() As String = Nothing,
                                  Optional ByVal sCutOff As String = "") As String
        Dim sPath As String = sFolder & sName
        Dim oDoc As New Xml.XmlDocument
        Dim oData As Xml.XmlElement = oDoc.CreateElement("DATA")
        oDoc.AppendChild(oData)
        Dim oParameters As Xml.XmlElement = oDoc.CreateElement("PARAMETRS")
        oData.AppendChild(oParameters)
        AddNode(oParameters, "DATATYPE", iDataType)
        AddNode(oParameters, "ROWS", arrRows.Length)
        AddNode(oParameters, "COLUMNS", arrColumns.Length)
        AddNode(oParameters, "VALIDDATA", "0")
        AddNode(oParameters, "MINVALUE", "")
        AddNode(oParameters, "MAXVALUE", "")
        AddNode(oParameters, "DIFFERENTIALSETFILEPATH", "")
        AddNode(oData, "DECODEPARAMETRS", "")
        AddNode(oData.LastChild, "DECODEPARAMETR", "")
        AddNode(oData.LastChild.LastChild, "CUTOFFVALUE", sCutOff)
        AddNode(oData, "COLOMNNAME", "," & String.Join(",", arrColumns))
        AddNode(oData, "DATAENTRY", String.Join(vbCrLf, arrRows))
        AddNode(oData, "DATADECODE", If(arrDecode Is Nothing, "", String.Join(vbCrLf, arrDecode)))
        AddNode(oData, "CONVERT", "")
        AddNode(oData, "MATRIX", If(arrMatrix Is Nothing, "", String.Join(vbCrLf, arrMatrix)))
        AddNode(oData, "COMMENT", "comment of " & sName)
        oDoc.Save(sPath)
        Return sPath
    End Function

    Private Sub AddNode(ByVal oParent As Xml.XmlElement, ByVal sName As String, ByVal sValue As String)
        Dim oNode As Xml.XmlElement = oParent.OwnerDocument.CreateElement(sName)
        oNode.InnerText = sValue
        oParent.AppendChild(oNode)
    End Sub
End Module

''' <summary>
''' The workbooks the Excel stand-in saves into the folder Excel under the working directory.
''' </summary>
Public Module SavedWorkbooks
    Private Function Folder() As String
        Return IO.Path.Combine(Environment.CurrentDirectory, "Excel")
    End Function

    Public Function Existing() As HashSet(Of String)
        IO.Directory.CreateDirectory(Folder)
        Return New HashSet(Of String)(IO.Directory.GetFiles(Folder))
    End Function

    ''' <summary>
    ''' The one workbook saved since Existing() was taken.
    ''' </summary>
    Public Function OpenNew(ByVal oBefore As HashSet(Of String)) As ClosedXML.Excel.XLWorkbook
        Dim arrNew = IO.Directory.GetFiles(Folder, "*.xlsx").Where(Function(s) Not oBefore.Contains(s)).ToArray
        Assert.Single(arrNew)
        Return New ClosedXML.Excel.XLWorkbook(arrNew(0))
    End Function
End Module
