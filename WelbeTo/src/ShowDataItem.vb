Imports System.Data.SqlClient

''' <summary>
''' The data of one item of a declaration (its ART row, column by column), as IndividualLoad's summary
''' opens it on a double-click. It only shows them: IsUpdateData stays False.
''' </summary>
Public Class ShowDataItem
    Inherits Form

    Private ReadOnly lvData As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}

    ''' <summary>True when the item's data were changed here.</summary>
    Public Property IsUpdateData As Boolean

    Public Sub New()
        lvData.Columns.Add("Campo", 120)
        lvData.Columns.Add("Valor", 240)
        Controls.Add(lvData)
        Size = New Size(400, 500)
        StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>
    ''' Shows the item nart (its number text in the title) of the declaration iddt.
    ''' </summary>
    Public Overloads Function ShowDialog(iddt As String, text As String, nart As String) As DialogResult
        Me.Text = text
        Using conn As New SqlConnection(AppGlobals.ConectionString),
              cmd As New SqlCommand("SELECT * FROM ART WHERE IDDT = @iddt AND NART = @nart", conn)
            cmd.Parameters.AddWithValue("@iddt", iddt)
            cmd.Parameters.AddWithValue("@nart", nart)
            conn.Open()
            Using reader = cmd.ExecuteReader()
                If reader.Read() Then
                    For i = 0 To reader.FieldCount - 1
                        lvData.Items.Add(reader.GetName(i)).SubItems.Add(Convert.ToString(reader.GetValue(i)))
                    Next
                End If
            End Using
        End Using
        Return ShowDialog()
    End Function

End Class
