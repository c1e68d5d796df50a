Imports DataEntry

Public Class DataTransformationTests
    Private oMain As VAT.frmMain
    ''' <summary>
    ''' Each test must set this before calling OpenScreen, which points the config at it.
    ''' </summary>
    Private sFolder As String
    Private ReadOnly oReaders As New Common.clsCommonFunction

    ''' <summary>
    ''' The screen as the start menu's Data Transformation button opens it, on a new folder.
    ''' </summary>
    Private Function OpenScreen() As frmDataTransformation
        Dim oConfig As New Common.Config.clsConfig("")
        ' Set before the main window is made.
        oConfig.FilePathDataTransformation = sFolder
        oMain = NewMainWindow()
        Press(oMain.MdiChildren.OfType(Of VAT.frmMenu).Single, "cmdDataTransformation")
        Return oMain.MdiChildren.OfType(Of frmDataTransformation).Single
    End Function

    Private Sub Choose(ByVal oForm As Form, ByVal ParamArray arrFiles() As String)
        Dim lstFiles = Find(Of ListBox)(oForm, "lstFiles")
        For Each sFile As String In arrFiles
            ' Files are picked by name from the list.
            lstFiles.SelectedItems.Add(sFile)
        Next
    End Sub

    <Fact>
    Public Sub ResamplesAreWrittenAndListedForInference()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   ' Four individuals, so resampled row indexes run from 0 to 3.
                   Dim sFile As String = WriteDataFile(sFolder, "p.vat", {"d1", "d2"}, {"i1,1,0", "i2,0,1", "i3,1,1", "i4,0,0"})
                   Dim oForm = OpenScreen()
                   Choose(oForm, "p.vat")
                   Find(Of TextBox)(oForm, "txtResampleCount").Text = "5"
                   Assert.Contains("Action finished with success.", AnsweringDialogs(Sub() Press(oForm, "cmdResampling")).Single)
                   Dim arrLines() As String = oReaders.getDataMatrix(sFile).Split({vbCrLf}, StringSplitOptions.None)
                   ' One line per resample, five in all, each holding four comma-separated
                   ' indexes.
                   Assert.Equal(5, arrLines.Length)
                   Assert.All(arrLines, Sub(sLine) Assert.All(sLine.Split(","c).Select(Function(s) CInt(s)), Sub(i) Assert.InRange(i, 0, 3)))
                   Assert.All(arrLines, Sub(sLine) Assert.Equal(4, sLine.Split(","c).Length))
                   Dim lstFiles As New ListBox
                   ' With the flag set, p.vat, which now holds resamples, is listed.
                   oReaders.SetFilesList(sFolder, lstFiles, True)
                   Assert.Equal({"p.vat"}, lstFiles.Items.Cast(Of String))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CodingDecodesEachType()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   ' Octal codes: 54 is 101 100 and 07 is 000 111.
                   Dim sOctal As String = WriteDataFile(sFolder, "o.vat", {"a", "b", "c", "d", "e", "f"}, {"i1,54", "i2,07"}, iDataType:=3)
                   Dim sLetters As String = WriteDataFile(sFolder, "l.vat", {"a", "b", "c", "d", "e", "f", "g", "h"}, {"i1,PC"}, iDataType:=4)
                   Dim sRegular As String = WriteDataFile(sFolder, "r.vat", {"a", "b", "c"}, {"i1,3,5,7"}, iDataType:=1, sCutOff:="5")
                   Dim oForm = OpenScreen()
                   Choose(oForm, "o.vat", "l.vat", "r.vat")
                   AnsweringDialogs(Sub() Press(oForm, "cmdCoding"))
                   Assert.Equal("i1,1,0,1,1,0,0" & vbCrLf & "i2,0,0,0,1,1,1", oReaders.getDataCode(sOctal))
                   ' The eight-column letter code PC decodes to 10110001, the same pattern the
                   ' nomenclature test maps to PC.
                   Assert.Equal("i1,1,0,1,1,0,0,0,1", oReaders.getDataCode(sLetters))
                   ' With a cut-off of 5, 3 gives 0 while 5 and 7 give 1.
                   Assert.Equal("i1,0,1,1", oReaders.getDataCode(sRegular))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CountThatIsNotANumberIsRefused()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   Dim sFile As String = WriteDataFile(sFolder, "p.vat", {"d1"}, {"i1,1"})
                   Dim oForm = OpenScreen()
                   Choose(oForm, "p.vat")
                   Find(Of TextBox)(oForm, "txtResampleCount").Text = "ten"
                   Assert.Contains("must be a whole number", AnsweringDialogs(Sub() Press(oForm, "cmdResampling")).Single)
                   ' No resamples are written.
                   Assert.Equal("", oReaders.getDataMatrix(sFile))
                   oMain.Dispose()
               End Sub)
    End Sub
End Class
