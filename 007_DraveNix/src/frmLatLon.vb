''' <summary>
''' Lets the user enter a latitude and longitude in one of three modes (degrees/minutes/seconds,
''' decimal degrees, or whole degrees with decimal minutes), converts them to signed decimal degrees
''' and passes them to GridfromLatLon. The resulting grid string is shown in lblGrid and kept in the
''' public grid field. The radio buttons set the dms property, whose setter reshapes the layout,
''' clears every entry box and disables btnok. The user must therefore press Button1 again after any
''' mode change before OK can be used. Hemisphere signs come from the text selected in the two combo
''' boxes.
''' </summary>
Public Class frmLatLon
    ''' <summary>
    ''' Backing field for dms: 0 is degrees/minutes/seconds, 1 is decimal degrees, 2 is degrees plus
    ''' decimal minutes.
    ''' </summary>
    Private fdms As Integer = 0
    Private Property dms() As Integer
        Get
            Return fdms
        End Get
        Set(ByVal value As Integer)
            fdms = value
            ' Each branch first resets all spans to 1, so a box widened by the previous mode does
            ' not stay widened.
            If fdms = 0 Then
                TableLayoutPanel1.SetColumnSpan(edLatDeg, 1)
                TableLayoutPanel1.SetColumnSpan(edLonDeg, 1)
                TableLayoutPanel1.SetColumnSpan(edLatMin, 1)
                TableLayoutPanel1.SetColumnSpan(edLonMin, 1)
                lblLatMin.Visible = True
                lblLatSec.Visible = True
                lblLonMin.Visible = True
                lblLonSec.Visible = True
                edLatMin.Visible = True
                edLatSec.Visible = True
                edLonMin.Visible = True
                edLonSec.Visible = True
            ElseIf fdms = 1 Then
                TableLayoutPanel1.SetColumnSpan(edLatDeg, 1)
                TableLayoutPanel1.SetColumnSpan(edLonDeg, 1)
                TableLayoutPanel1.SetColumnSpan(edLatMin, 1)
                TableLayoutPanel1.SetColumnSpan(edLonMin, 1)
                lblLatMin.Visible = False
                lblLatSec.Visible = False
                lblLonMin.Visible = False
                lblLonSec.Visible = False
                edLatMin.Visible = False
                edLatSec.Visible = False
                edLonMin.Visible = False
                edLonSec.Visible = False
                TableLayoutPanel1.SetColumnSpan(edLatDeg, 2)
                TableLayoutPanel1.SetColumnSpan(edLonDeg, 2)
            ElseIf fdms = 2 Then
                TableLayoutPanel1.SetColumnSpan(edLatDeg, 1)
                TableLayoutPanel1.SetColumnSpan(edLonDeg, 1)
                TableLayoutPanel1.SetColumnSpan(edLatMin, 1)
                TableLayoutPanel1.SetColumnSpan(edLonMin, 1)
                lblLatMin.Visible = True
                lblLatSec.Visible = False
                lblLonMin.Visible = True
                lblLonSec.Visible = False
                edLatMin.Visible = True
                edLatSec.Visible = False
                edLonMin.Visible = True
                edLonSec.Visible = False
                TableLayoutPanel1.SetColumnSpan(edLatMin, 2)
                TableLayoutPanel1.SetColumnSpan(edLonMin, 2)
            End If
            ' Values other than 0, 1 or 2 leave the layout unchanged but still reach this point.
            ' Clearing and disabling OK stops a grid computed under the old mode from being
            ' accepted.
            edLatDeg.Clear()
            edLonDeg.Clear()
            edLatMin.Clear()
            edLatSec.Clear()
            edLonMin.Clear()
            edLonSec.Clear()
            btnok.Enabled = False

        End Set
    End Property
    Private Sub rbDMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDMS.Click
        dms = 0
    End Sub

    Private Sub rbReal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbReal.Click
        dms = 1
    End Sub

    Private Sub frmLatLon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ChangeColors()
        ' Places this form beside config, 2 pixels to the right of its right edge.
        Me.Top = config.Top
        Me.Left = config.Left + config.Width + 2
        cboLat.SelectedIndex = 0
        cboLon.SelectedIndex = 1
    End Sub
    Private latdir As Integer = 0
    Private Sub cboLat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLat.SelectedIndexChanged
        ' Index 0 maps to +1 and every other index maps to -1.
        If cboLat.SelectedIndex = 0 Then latdir = 1 Else latdir = -1
    End Sub

    Private londir As Integer = -1
    Private Sub cboLon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLon.SelectedIndexChanged
        If cboLon.SelectedIndex = 0 Then londir = 1 Else londir = -1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Latitude, Longitude As Single

        ' In the DMS and minutes modes, degrees go through an Integer conversion, which rounds a
        ' fractional entry. For example, 40°30'36" gives 40 + 30/60 + 36/3600 = 40.51.
        If dms = 0 And Validatation() = True Then
            Latitude = CType(edLatDeg.Text, Integer) + CSng(edLatMin.Text) / 60 + CSng(edLatSec.Text) / 3600
            Longitude = CType(edLonDeg.Text, Integer) + CSng(edLonMin.Text) / 60 + CSng(edLonSec.Text) / 3600
        ElseIf dms = 1 And IsNumeric(edLatDeg.Text) And IsNumeric(edLonDeg.Text) Then
            Latitude = CType(edLatDeg.Text, Single)
            Longitude = CType(edLonDeg.Text, Single)
        ElseIf dms = 2 And IsNumeric(edLatDeg.Text) And IsNumeric(edLonDeg.Text) And IsNumeric(edLatMin.Text) And IsNumeric(edLonMin.Text) Then
            ' For example, 40° 30.6' gives 40 + 30.6/60 = 40.51.
            Latitude = CType(edLatDeg.Text, Integer) + CSng(edLatMin.Text) / 60
            Longitude = CType(edLonDeg.Text, Integer) + CSng(edLonMin.Text) / 60
        Else
            MessageBox.Show("Input validation has failed.  Degree and minute entires must be integer values, second values must be real numbers,  If using real numbers then degress must be a real value", "Input errors", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The sign is applied to the combined value, so degrees, minutes and seconds are entered
        ' as magnitudes.
        If cboLat.SelectedItem = "South" Then Latitude = -Latitude
        If cboLon.SelectedItem = "West" Then Longitude = -Longitude
        ' Module1's conversion takes longitude positive to the west (as the CTY data holds it).
        grid = GridfromLatLon(Latitude, -Longitude)

        ' The same string remains in grid, so callers can read it after the form closes.
        lblGrid.Text = grid

        ' OK becomes available only after a successful conversion; the dms setter disables it
        ' again.
        btnok.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns True only when all six DMS boxes hold numeric text; only mode 0 uses it.
    ''' </summary>
    Private Function Validatation() As Boolean
        Return IsNumeric(edLatDeg.Text) And IsNumeric(edLatMin.Text) And IsNumeric(edLatSec.Text) And _
        IsNumeric(edLonDeg.Text) And IsNumeric(edLonMin.Text) And IsNumeric(edLonSec.Text)
    End Function

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        dms = 2
    End Sub
    Public grid As String

    Private Sub ChangeColors()
    End Sub
    ''' <summary>
    ''' Subscribed in the constructor and unsubscribed on Disposed, so the handler is attached for
    ''' exactly the form's lifetime.
    ''' </summary>
    Dim handler As New ThreadExceptionHandler()
    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        AddHandler Application.ThreadException, AddressOf handler.Application_ThreadException

    End Sub

    Private Sub frmLatLon_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The same delegate target must be used as in New for the removal to match the earlier
        ' AddHandler.
        RemoveHandler Application.ThreadException, AddressOf handler.Application_ThreadException
    End Sub

End Class
