' Writes the current compressor sizing, taken from the main form's controls, grid rows and the
' module-level values, to a line-based text file, then appends a viewer trailer and XOR-encodes
' the whole file in place. ExportSizingFile drives the export. WriteSizingData creates the file
' and writes a header, then per-cylinder, per-stage, gas and limit sections. ExportSizingFile then
' appends the trailer, and XorCopyFile re-encodes each byte using GetKeyByte. CurrentSet, the
' pressure-drop fields, ZMethod, SpringRates, MoleFractions and XorKey are shared module state and
' must be filled before exporting. Numbers pass through FormatDecimal so the file always uses a
' period as the decimal separator.
Imports System.IO

Module ExportUtils

    ''' <summary>
    ''' A minimum/maximum pair, used for each range written in the limits section near the end of
    ''' WriteSizingData.
    ''' </summary>
    Public Structure Limits
        Dim Minimum As Single
        Dim Maximum As Single
    End Structure
    ''' <summary>
    ''' Holds the computed results that WriteSizingData exports. Its arrays are read from index 1:
    ''' StageTemperatures, RodLoadCompression and RodLoadTension by stage, and CylinderVolumes by
    ''' running cylinder number. Each must be allocated up to the stage count or the cylinder total
    ''' before export.
    ''' </summary>
    Public Structure SizingData
        Dim SuctionPressure As ExportUtils.Limits
        Dim DischargePressure As ExportUtils.Limits
        Dim Speed As ExportUtils.Limits
        Dim LoadRating As ExportUtils.Limits
        Dim StageTemperatures() As ExportUtils.Limits
        Dim RodLoadCompression() As Single
        Dim RodLoadTension() As Single
        ''' <summary>
        ''' Written twice in the header section of the file.
        ''' </summary>
        Dim Horsepower As Single
        ''' <summary>
        ''' Indexed by the running cylinder number across all stages. A value above zero also makes
        ''' the Boolean line before the volume True.
        ''' </summary>
        Dim CylinderVolumes() As Single
    End Structure


    ''' <summary>
    ''' As Single constants these keep only about seven significant digits of the longer literals.
    ''' </summary>
    Public Const PiSingle As Single = 3.14159265358979
    Public Const HalfPiSingle As Single = 1.5707963267949
    ''' <summary>
    ''' Multiplying a Rankine temperature by 5/9 gives kelvin.
    ''' </summary>
    Public Const KelvinPerRankine As Double = 0.5555555555555556
    Public Const MpaPerPsi As Double = 0.006894757
    Public Const UnitIndex As Integer = 1
    Public SuctionPsia As Single
    Public DischargePsia As Single
    Public SuctionRankine As Single
    Public InterstageRankine As Single
    Public Bore3 As Single
    Public PressureRatio As Single
    Public PressureHigh As Single
    Public TempLow As Single
    Public SpecificHeatRatio As Single
    Public SpecificGravity As Single
    Public CriticalPressure As Single
    Public CriticalTemperature As Single
    Public MaxStageRatio As Single
    Public AtmosphericPressure As Single
    Public FlowMMscfd As Single
    Public Clearance As Single
    Public StageTotal As Integer
    Public RequiredPower As Single
    Public ProjectName As String
    ''' <summary>
    ''' Indexed as a byte array by GetKeyByte. It must be set before ExportSizingFile and have an
    ''' upper bound of at least 1.
    ''' </summary>
    Public XorKey As Object
    ''' <summary>
    ''' The drop values go into the stage sections. Suction drops go in the first stage block and
    ''' interstage drops in the middle and last blocks. Discharge drops go in the first block for a
    ''' single stage and in the last block otherwise.
    ''' </summary>
    Public SuctionDropPsi As Single
    Public SuctionDropFraction As Single
    Public InterstageDropPsi As Single
    Public InterstageDropFraction As Single
    Public DischargeDropPsi As Single
    Public DischargeDropFraction As Single
    ''' <summary>
    ''' Supplies horsepower, cylinder volumes, rod loads and every limit range to WriteSizingData.
    ''' </summary>
    Public CurrentSet As SizingData
    Public AppFolder As String
    ''' <summary>
    ''' Written into the header. A value of 1 selects the SpringRates layout for the three gas
    ''' blocks; any other value selects MoleFractions.
    ''' </summary>
    Public ZMethod As Integer
    Public MetricUnits As Boolean
    Public Const MinOrdinal As Long = &H1
    Public ConversionTable(31, 3) As Single
    ''' <summary>
    ''' Has 32 elements, 0 to 31, and each gas block writes all of them when ZMethod is 1.
    ''' </summary>
    Public SpringRates(31) As Single
    Public CurveTable(20, 3) As Single
    ''' <summary>
    ''' Has 22 elements; the gas blocks read indices 1 to 21.
    ''' </summary>
    Public MoleFractions(21) As Double
    Public BatchCount As Integer
    Public LineCount As Integer
    Public PageCount As Integer
    ''' <summary>
    ''' Equals the number of grid rows that WriteSizingData sums for the cylinder total.
    ''' </summary>
    Public Const GridRowLimit As Long = 6
    '=========================================================
    'Creates a file compatible with the standalone viewer from the current sizing data.
    Public Function ExportSizingFile(ByVal fileName As String) As Boolean
        ' WriteSizingData creates or overwrites the file. If it returns False (more than 10
        ' cylinders), the lines written before that check stay on disk unencoded and no trailer is
        ' added.
        If Not (WriteSizingData(fileName)) Then
            ExportSizingFile = False
        Else
            Dim value As String
            ' Append mode, so the trailer follows the sizing data already in the file.
            Using writer As New StreamWriter(fileName, True)
                writer.WriteLine("=====ERCM VIEWER=====")
                writer.WriteLine("002")
                writer.WriteLine(" " & 1 & " ")
                ' The checked state selects the single-acting text. WriteSizingData reads the same
                ' flag.
                If MainForm.chkDACylinders.Checked Then
                    writer.WriteLine("1: Single-acting Cylinders")
                Else
                    writer.WriteLine("1: Double-acting Cylinders")
                End If
                writer.WriteLine(" 60 ")
                value = FormatDecimal(MainForm.UnitConvert5.DisplayValue)
                writer.WriteLine(" " & value & " ")
                ' Keeps at most the last 12 characters of the project name.
                writer.WriteLine(Right(ProjectName, 12) & " ")
                writer.WriteLine("""Temporary file from Mini Sizing application.""")
                writer.WriteLine("#TRUE#")
                writer.WriteLine(0)
                writer.WriteLine(99)
                writer.Write("""Mini Sizer""")
                writer.Close()
            End Using
            ' Encoding runs last, after the append, so both the sizing data and the trailer are
            ' XORed. The source and destination are the same path here.
            XorCopyFile(fileName, fileName)
            ExportSizingFile = True
        End If
    End Function

    ''' <summary>
    ''' Every number written to the file passes through here, so the file does not depend on a
    ''' culture that uses a decimal comma: "3,5" becomes "3.5". Every comma is replaced, so
    ''' "1,234,5" becomes "1.234.5". value must not be Nothing, because ToString is called on it.
    ''' </summary>
    Public Function FormatDecimal(ByVal value As Object) As String
        'Replaces a comma decimal separator with a period
        Dim text As String = value.ToString
        ' When there is no comma, the text is returned unchanged.
        If InStr(text, ",") <> 0 Then
            text = Replace(text, ",", ".")
        End If
        FormatDecimal = text
    End Function

    ''' <summary>
    ''' XORs each byte with a key byte chosen by its position. Applying it twice with the same
    ''' XorKey restores the original bytes. The whole file is held in memory, so sourcePath
    ''' and destinationPath may be the same file.
    ''' </summary>
    Public Sub XorCopyFile(ByVal sourcePath As String, ByVal destinationPath As String)

        Dim buffer() As Byte
        Dim length As Long
        Dim index As Long

        ' FileMode.Open requires the source file to exist; otherwise the open fails and nothing is
        ' written.
        Dim stream As New FileStream(sourcePath, FileMode.Open)
        Dim info As New IO.FileInfo(sourcePath)
        ' The length is read before copying so the buffer can be sized once.
        Dim fileLength As Long = info.Length

        Using reader As New BinaryReader(stream)
            length = fileLength
            ' The upper bound equals length, so the array holds length+1 elements and index 0
            ' stays unused. Bytes sit at 1 to length, which is also the position passed to
            ' GetKeyByte.
            ReDim buffer(length)
            For index = 1 To length
                buffer(index) = reader.ReadByte
            Next
            For index = 1 To length
                ' The key position is the byte's 1-based offset in the file, so identical input
                ' always encodes identically.
                buffer(index) = buffer(index) Xor (GetKeyByte(index))
            Next
            ' Closing the source releases its handle before the delete below, which matters when
            ' destinationPath equals sourcePath.
            stream.Close()
        End Using

        ' Deleting first and then using FileMode.Create yields a fresh file of exactly length
        ' bytes.
        If System.IO.File.Exists(destinationPath) And destinationPath <> "" Then System.IO.File.Delete(destinationPath)
        stream = New FileStream(destinationPath, FileMode.Create)
        Using writer As New BinaryWriter(stream)
            ' Writes bytes 1 to length; slot 0 of the buffer is never written.
            For index = 1 To length
                writer.Write(buffer(index))
            Next
        End Using

    End Sub

    ''' <summary>
    ''' Maps a 1-based byte position onto XorKey using Mod UBound, so indices 0 to UBound-1 repeat
    ''' in a cycle. For example, with UBound 8, positions 1 to 7 use indices 1 to 7, position 8 uses
    ''' 0 and position 9 uses 1 again.
    ''' </summary>
    Private Function GetKeyByte(ByVal position As Long) As Byte
        GetKeyByte = XorKey(position Mod UBound(XorKey))
    End Function

    ''' <summary>
    ''' Returns False only when the grid holds more than 10 cylinders; otherwise it writes every
    ''' section and returns True. The StreamWriter is opened without append, so an existing file is
    ''' truncated.
    ''' </summary>
    Private Function WriteSizingData(ByVal fileName As String) As Boolean
        'Writes the sizing data to disk in a file using the V1.0 ERCM format.
        Dim totalCylinders As Integer, index As Integer
        Dim cylinder As Integer, stageCount As Integer
        Dim cylinderNumber As Integer, crankValue As Single
        Dim count As Integer
        '
        Dim singleActing As Boolean = MainForm.chkDACylinders.Checked
        Dim text As String
        Using writer As New StreamWriter(fileName)
            With MainForm
                ' Str(10002) gives " 10002", and its last three characters are "002", so the first
                ' line is "A002".
                writer.WriteLine("A" & Right(Str(10002), 3))  'File type for ERCM V1.0 files
                writer.WriteLine("Sizing")
                writer.WriteLine(" 0 ")
                writer.WriteLine(" 0 ")
                ' CInt accepts the padding spaces. A label that is not numeric raises an
                ' exception, leaving only the first four lines in the file.
                stageCount = CInt(" " & .lblNumStages.Text & " ")
                writer.WriteLine(" " & stageCount & " ") 'Number of stages

                'Convert cylinder number from each stage to total cylinder number:
                totalCylinders = 0
                ' Grid rows 1 to 6 are summed whatever stageCount is. The per-stage loops below
                ' write blocks only for rows 1 to stageCount, so the block count matches this
                ' total when rows past stageCount hold zero.
                For index = 1 To 6
                    totalCylinders = totalCylinders + CInt(.Grid1(index, 0).Value)
                Next
                ' The limit of 10 matches the ten cylinder slots padded in the crank section
                ' below.
                If totalCylinders > 10 Then
                    MsgBox("More than 10 cylinders present!", MsgBoxStyle.Exclamation, "Mini Sizing Application Error:")
                    writer.Close()
                    Return False
                End If
                ' The total is written twice, once bare and once padded with spaces.
                writer.WriteLine(totalCylinders)
                writer.WriteLine(" " & totalCylinders & " ")
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & ZMethod & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 1 & " ")
                text = FormatDecimal(CurrentSet.Horsepower)
                writer.WriteLine(" " & text & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & 0 & " ")
                ' Boolean lines are written as the text True or False, while numeric lines are
                ' written as " value ".
                writer.WriteLine(True)
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine("Sizing")
                text = FormatDecimal(.Combo4.Text)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(.Combo2.Text)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(CurrentSet.Horsepower)
                writer.WriteLine(" " & text & " ")
                writer.WriteLine(" " & totalCylinders & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" 14.7 ") 'Atmospheric pressure psia
                writer.WriteLine(" " & FormatDecimal(519.67F) & " ")  'Atmospheric temperature
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & FormatDecimal(.Combo2.Text) & " ")
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & 30 & " ")
                writer.WriteLine(False)
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" 3.5 ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" 0.95 ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & totalCylinders & " ") 'Total number of cylinders
                ' A running cylinder number across all stages. It indexes CylinderVolumes and is
                ' written into each cylinder block.
                cylinderNumber = 1
                For index = 1 To stageCount
                    ' CSng before CInt lets cell text such as "2.0" convert; CInt then rounds to a
                    ' whole number of cylinders.
                    count = CInt(CSng(.Grid1(index, 0).Value))
                    For cylinder = 1 To count

                        ' Every cylinder of a stage repeats the same grid row values; only
                        ' cylinderNumber and its volume differ.
                        text = FormatDecimal(.Grid1(index, 7).Value)
                        writer.WriteLine(" " & text & " ")

                        writer.WriteLine(" " & 0 & " ")
                        ' Grid column 1 is divided by 100, so a cell of 15 is written as 0.15.
                        text = FormatDecimal(CSng(.Grid1(index, 1).Value / 100))
                        writer.WriteLine(" " & text & " ")

                        text = FormatDecimal(.Grid1(index, 3).Value)
                        writer.WriteLine(" " & text & " ")
                        text = FormatDecimal(.Grid1(index, 3).Value)
                        writer.WriteLine(" " & text & " ")
                        writer.WriteLine(True)
                        writer.WriteLine(False)
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")

                        text = FormatDecimal(.Grid1(index, 5).Value)
                        writer.WriteLine(" " & text & " ")

                        writer.WriteLine(" " & 100 & " ")
                        text = FormatDecimal(.Grid1(index, 5).Value)
                        writer.WriteLine(" " & text & " ")

                        writer.WriteLine(" " & 100 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        text = FormatDecimal(.Grid1(index, 4).Value)
                        writer.WriteLine(" " & text & " ")
                        text = FormatDecimal(.Grid1(index, 4).Value)
                        writer.WriteLine(" " & text & " ")
                        '
                        writer.WriteLine(" " & 350 & " ")
                        text = FormatDecimal(.Grid1(index, 6).Value)
                        writer.WriteLine(" " & text & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        text = FormatDecimal(.Grid1(index, 4).Value)
                        writer.WriteLine(" " & text & " ")
                        text = FormatDecimal(.Grid1(index, 4).Value)
                        writer.WriteLine(" " & text & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        ' True when this cylinder's volume is positive. The volume itself follows
                        ' two lines later.
                        writer.WriteLine(CurrentSet.CylinderVolumes(cylinderNumber) > 0)
                        writer.WriteLine(" " & 10 & " ")
                        text = FormatDecimal(CurrentSet.CylinderVolumes(cylinderNumber))
                        writer.WriteLine(" " & text & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 10 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        text = FormatDecimal(.Grid1(index, 7).Value)
                        writer.WriteLine(" " & text & " ")
                        text = FormatDecimal(.Grid1(index, 2).Value)
                        writer.WriteLine(" " & text & " ")
                        ' For single-acting cylinders, the second end gets fixed values except for
                        ' column 6. For double-acting ones, it repeats the grid values used for
                        ' the first end.
                        If singleActing Then
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 1 & " ")
                            writer.WriteLine(" " & 1 & " ")
                            writer.WriteLine(True)
                            writer.WriteLine(False)
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 1 & " ")
                            writer.WriteLine(" " & 1 & " ")
                            writer.WriteLine(" " & 1 & " ")
                            writer.WriteLine(" " & 1 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 10 & " ")
                            writer.WriteLine(" " & 10 & " ")
                            writer.WriteLine(" " & 350 & " ")
                            text = FormatDecimal(.Grid1(index, 6).Value)
                            writer.WriteLine(" " & text & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 10 & " ")
                            writer.WriteLine(" " & 10 & " ")
                        Else
                            text = FormatDecimal(CSng(.Grid1(index, 1).Value / 100))
                            writer.WriteLine(" " & text & " ")
                            text = FormatDecimal(.Grid1(index, 3).Value)
                            writer.WriteLine(" " & text & " ")
                            text = FormatDecimal(.Grid1(index, 3).Value)
                            writer.WriteLine(" " & text & " ")
                            writer.WriteLine(True)
                            writer.WriteLine(False)
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            text = FormatDecimal(.Grid1(index, 5).Value)
                            writer.WriteLine(" " & text & " ")
                            writer.WriteLine(" " & 100 & " ")
                            text = FormatDecimal(.Grid1(index, 5).Value)
                            writer.WriteLine(" " & text & " ")
                            writer.WriteLine(" " & 100 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            text = FormatDecimal(.Grid1(index, 4).Value)
                            writer.WriteLine(" " & text & " ")
                            text = FormatDecimal(.Grid1(index, 4).Value)
                            writer.WriteLine(" " & text & " ")
                            writer.WriteLine(" " & 350 & " ")
                            text = FormatDecimal(.Grid1(index, 6).Value)
                            writer.WriteLine(" " & text & " ")
                            writer.WriteLine(" " & 0 & " ")
                            writer.WriteLine(" " & 0 & " ")
                            text = FormatDecimal(.Grid1(index, 4).Value)
                            writer.WriteLine(" " & text & " ")
                            text = FormatDecimal(.Grid1(index, 4).Value)
                            writer.WriteLine(" " & text & " ")
                        End If
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(False)
                        '
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        ' The stage index and the running cylinder number identify this block.
                        writer.WriteLine(" " & index & " ")
                        writer.WriteLine(" " & cylinderNumber & " ")
                        writer.WriteLine(" " & 1 & " ")
                        writer.WriteLine(" 0.95 ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(True)
                        writer.WriteLine(" " & 0 & " ")
                        cylinderNumber = cylinderNumber + 1
                    Next
                Next
                ' After the loops, cylinderNumber is one past the last block written; three
                ' cylinders leave it at 4, and this line makes it 3 for the padding loop below.
                cylinderNumber = cylinderNumber - 1
                '
                writer.WriteLine(" " & stageCount & " ")
                text = FormatDecimal(.UnitConvert3.DisplayValue)
                writer.WriteLine(" " & text & " ")
                writer.WriteLine(" " & 350 & " ")
                text = FormatDecimal(.UnitConvert1.DisplayValue)
                writer.WriteLine(" " & text & " ")
                If stageCount = 1 Then
                    text = FormatDecimal(.UnitConvert2.DisplayValue)
                    writer.WriteLine(" " & text & " ")
                Else
                    writer.WriteLine(" " & 0 & " ")
                End If
                text = FormatDecimal(.Label23.Text)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(.Label22.Text)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(.UnitConvert4.DisplayValue)
                writer.WriteLine(" " & text & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(False)
                text = FormatDecimal(SuctionDropPsi)
                writer.WriteLine(" " & text & " ")
                If stageCount = 1 Then
                    text = FormatDecimal(DischargeDropPsi)
                    writer.WriteLine(" " & text & " ")
                Else
                    writer.WriteLine(" " & 0 & " ")
                End If
                text = FormatDecimal(SuctionDropFraction)
                writer.WriteLine(" " & text & " ")
                If stageCount = 1 Then
                    text = FormatDecimal(DischargeDropFraction)
                    writer.WriteLine(" " & text & " ")
                Else
                    writer.WriteLine(" " & 0 & " ")
                End If

                ' Middle stages: with 2 stages the loop runs 2 To 1 and writes nothing, and with 4
                ' stages it writes two identical blocks, for stages 2 and 3.
                For index = 2 To stageCount - 1
                    text = FormatDecimal(.UnitConvert4.DisplayValue)
                    writer.WriteLine(" " & text & " ")
                    writer.WriteLine(" " & 350 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    text = FormatDecimal(.Label23.Text)
                    writer.WriteLine(" " & text & " ")
                    text = FormatDecimal(.Label22.Text)
                    writer.WriteLine(" " & text & " ")
                    text = FormatDecimal(.UnitConvert4.DisplayValue)
                    writer.WriteLine(" " & text & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(False)
                    text = FormatDecimal(InterstageDropPsi)
                    writer.WriteLine(" " & text & " ")
                    writer.WriteLine(" " & 0 & " ")
                    text = FormatDecimal(InterstageDropFraction)
                    writer.WriteLine(" " & text & " ")
                    writer.WriteLine(" " & 0 & " ")
                Next
                ' The last stage block is written only when there is more than one stage. It
                ' carries UnitConvert2 and both discharge drops.
                If stageCount > 1 Then
                    text = FormatDecimal(.UnitConvert4.DisplayValue)
                    writer.WriteLine(" " & text & " ")
                    writer.WriteLine(" " & 350 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    text = FormatDecimal(.UnitConvert2.DisplayValue)
                    writer.WriteLine(" " & text & " ")
                    text = FormatDecimal(.Label23.Text)
                    writer.WriteLine(" " & text & " ")
                    text = FormatDecimal(.Label22.Text)
                    writer.WriteLine(" " & text & " ")
                    writer.WriteLine(" " & 99999 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(" " & 0 & " ")
                    writer.WriteLine(False)
                    text = FormatDecimal(InterstageDropPsi)
                    writer.WriteLine(" " & text & " ")
                    text = FormatDecimal(DischargeDropPsi)
                    writer.WriteLine(" " & text & " ")
                    text = FormatDecimal(InterstageDropFraction)
                    writer.WriteLine(" " & text & " ")
                    text = FormatDecimal(DischargeDropFraction)
                    writer.WriteLine(" " & text & " ")
                End If
                '
                '
                writer.WriteLine(" " & 1 & " ")
                For index = 1 To stageCount
                    ' The same column-1 percentage scaled to a fraction, written twice per
                    ' cylinder.
                    crankValue = CSng(.Grid1(index, 1).Value / 100)
                    count = CInt(CSng(.Grid1(index, 0).Value))
                    For cylinder = 1 To count
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(False)
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(singleActing)
                        text = FormatDecimal(crankValue)
                        writer.WriteLine(" " & text & " ")
                        text = FormatDecimal(crankValue)
                        writer.WriteLine(" " & text & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                    Next
                Next
                ' Pads to ten slots of eight lines each, so the section after the leading count
                ' always has 80 lines. With 3 cylinders, slots 4 to 10 add 56 zero lines.
                For index = cylinderNumber + 1 To 10
                    writer.WriteLine("0")
                    writer.WriteLine("0")
                    writer.WriteLine("0")
                    writer.WriteLine("0")
                    writer.WriteLine("0")
                    writer.WriteLine("0")
                    writer.WriteLine("0")
                    writer.WriteLine("0")
                Next
                writer.WriteLine(True)
                writer.WriteLine("")
                '
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & 0 & " ")
                ' The rod-load section writes twelve lines per cylinder, with loads taken from
                ' that cylinder's stage.
                writer.WriteLine(" " & totalCylinders & " ") 'Total number of cylinders
                For index = 1 To stageCount
                    count = CInt(CSng(.Grid1(index, 0).Value))
                    For cylinder = 1 To count
                        ' RodLoadCompression and RodLoadTension are indexed by stage. Both arrays must be allocated
                        ' with an upper bound of at least stageCount.
                        text = FormatDecimal(CurrentSet.RodLoadCompression(index))
                        writer.WriteLine(" " & text & " ")
                        '
                        text = FormatDecimal(CurrentSet.RodLoadTension(index))
                        writer.WriteLine(" " & text & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                    Next
                Next
                ' The gas block is written three times with the same content. When ZMethod is 1,
                ' each pass writes 40 lines from SpringRates and two labels; otherwise it writes
                ' 25 lines holding mole fractions 1 to 21 and four zeros.
                For index = 1 To 3
                    If ZMethod = 1 Then
                        ' Writes SpringRates 0 to 30. Element 31 follows after the two labels and
                        ' three fixed lines.
                        For cylinder = 1 To 31
                            text = FormatDecimal(SpringRates(cylinder - 1))
                            writer.WriteLine(" " & text & " ")
                        Next
                        text = FormatDecimal(.Label25.Text)
                        writer.WriteLine(" " & text & " ")
                        text = FormatDecimal(.Label24.Text)
                        writer.WriteLine(" " & text & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 1 & " ")
                        text = FormatDecimal(SpringRates(31))
                        writer.WriteLine(" " & text & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                    Else
                        ' Starts at 1, so MoleFractions(0) is never written.
                        For cylinder = 1 To 21
                            text = FormatDecimal(MoleFractions(cylinder))
                            writer.WriteLine(" " & text & " ")
                        Next
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                        writer.WriteLine(" " & 0 & " ")
                    End If
                Next
                ' Limits section in file order: discharge pressure, speed, suction pressure, stage
                ' temperatures, then load rating. This is not the order of the SizingData fields.
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & 30 & " ")
                writer.WriteLine(" " & 130 & " ")
                text = FormatDecimal(CurrentSet.DischargePressure.Minimum)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(CurrentSet.DischargePressure.Maximum)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(CurrentSet.Speed.Minimum)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(CurrentSet.Speed.Maximum)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(CurrentSet.SuctionPressure.Minimum)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(CurrentSet.SuctionPressure.Maximum)
                writer.WriteLine(" " & text & " ")
                ' StageTemperatures is indexed from 1 and must reach stageCount. It sits between SuctionPressure and
                ' LoadRating in the file.
                For index = 1 To stageCount
                    text = FormatDecimal(CurrentSet.StageTemperatures(index).Minimum)
                    writer.WriteLine(" " & text & " ")
                    text = FormatDecimal(CurrentSet.StageTemperatures(index).Maximum)
                    writer.WriteLine(" " & text & " ")
                Next
                text = FormatDecimal(CurrentSet.LoadRating.Minimum)
                writer.WriteLine(" " & text & " ")
                text = FormatDecimal(CurrentSet.LoadRating.Maximum)
                writer.WriteLine(" " & text & " ")
            End With
            ' A fixed trailing section: two runs of 20 zero pairs, then six lines per stage.
            writer.WriteLine(False)
            writer.WriteLine(" " & 0 & " ")
            writer.WriteLine(" " & 0 & " ")
            For index = 1 To 20
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
            Next
            For index = 1 To 20
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
            Next
            For index = 1 To stageCount
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 1 & " ")
                writer.WriteLine(" " & 0 & " ")
                writer.WriteLine(" " & 0 & " ")
            Next
        End Using
        ' Reached after every section is written; the only False return is the cylinder-limit
        ' check above.
        Return True
    End Function
    '
    Public Function ToAltitudeScale(ByVal value As Single) As Single
        'H=f(N)= 73424.4 - 27319.8326 * log(N)
        If value > 0 Then
            ' Int rounds down, so a value of 1 gives 73424 and 2.71828 gives 46104. Zero or
            ' negative input, where the logarithm is undefined, returns 0.
            ToAltitudeScale = CSng(Int(73424.4 - Math.Log(value) * 27319.8326369321))
        Else
            ToAltitudeScale = 0
        End If
    End Function

    ''' <summary>
    ''' Uses rounded constants, so it is not an exact inverse of ToAltitudeScale. An input of
    ''' 73423.9 gives exactly 1, but 73424 gives 2.718^(0.1/27317), about 1.0000037.
    ''' </summary>
    Public Function FromAltitudeScale(ByVal value As Single) As Single
        'N=f(H)=2.718^((73423.9-H)/27317)
        FromAltitudeScale = CSng((2.718 ^ ((73423.9 - value) / 27317#)))
    End Function

    ''' <summary>
    ''' Scans backwards for the last backslash. For "C:\data\file.txt" it stops at 8: returnFolder
    ''' gives "C:\data\", otherwise "file.txt". With no backslash, position ends at 0, so the folder
    ''' is "" and the name is the whole path. A backslash only at position 1 also returns the whole
    ''' path as the name.
    ''' </summary>
    Public Function SplitPathSegment(ByVal fullPath As String, Optional ByVal returnFolder As Boolean = False) As String
        Dim position As Integer
        position = Len(fullPath)
        Do While position >= 1
            If Mid(fullPath, position, 1) = "\" Then Exit Do
            position = position - 1
        Loop
        If returnFolder = True Then
            SplitPathSegment = Left(fullPath, position)
        ElseIf position > 1 Then
            SplitPathSegment = Mid(fullPath, position + 1)
        Else
            SplitPathSegment = fullPath
        End If
    End Function

End Module
