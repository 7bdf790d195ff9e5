Public Class PressureInputDialog

    ' The 21 components in the order of the AGA-8 coefficient file, matching
    ' ExportUtils.MoleFractions(1 to 21).
    Private ReadOnly _componentNames() As String = {"Methane", "Nitrogen", "Carbon dioxide", "Ethane", "Propane", "Water", "Hydrogen sulphide", "Hydrogen", "Carbon monoxide", "Oxygen", "i-Butane", "n-Butane", "i-Pentane", "n-Pentane", "n-Hexane", "n-Heptane", "n-Octane", "n-Nonane", "n-Decane", "Helium", "Argon"}

    ''' <summary>
    ''' The form is only hidden between openings, so the mole fractions are reloaded from
    ''' ExportUtils.MoleFractions each time it becomes visible.
    ''' </summary>
    Private Sub PressureInputDialog_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            DataGridView1.Rows.Clear()
            For i As Integer = 1 To 21
                DataGridView1.Rows.Add(_componentNames(i - 1), ExportUtils.MoleFractions(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Stores the mole fractions back into ExportUtils.MoleFractions; text that does not parse
    ''' stores 0. k and specific gravity stay in their boxes for the caller to read.
    ''' </summary>
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        DataGridView1.EndEdit()
        For i As Integer = 1 To 21
            If Not Double.TryParse(CStr(DataGridView1.Rows(i - 1).Cells(1).Value), ExportUtils.MoleFractions(i)) Then
                ExportUtils.MoleFractions(i) = 0
            End If
        Next
        Me.Close()
    End Sub
End Class
