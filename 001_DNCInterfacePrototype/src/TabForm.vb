Partial Public Class TabForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Upper bounds are inclusive, so this holds 513 captions, indices 0 to 512; the arrays below
    ''' follow the same rule.
    ''' </summary>
    Public Tab_Caption(512) As String
    Dim ChangeMade As Boolean = False
    Dim SecurityChangeMade As Boolean = False
    Dim InitialBoot As Boolean = True

    Dim Users(256) As String
    Dim server_paths(128) As String
    Dim server_names(128) As String
    Public Machineselected As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is released even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub TabPage7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Load_captions()
    End Sub

    Private Sub read_configs(ByVal index As Integer)
    End Sub
End Class
