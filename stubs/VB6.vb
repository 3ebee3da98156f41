' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6), which
' cannot be had here: only the members that the project calls.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ' Twips per pixel from the screen's real resolution; an inch is 1440 twips.
        Private Function TwipsPerPixel(ByVal horizontal As Boolean) As Double
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return 1440 / If(horizontal, g.DpiX, g.DpiY)
            End Using
        End Function

        Public Function PixelsToTwipsX(ByVal x As Double) As Double
            Return x * TwipsPerPixel(True)
        End Function

        Public Function PixelsToTwipsY(ByVal y As Double) As Double
            Return y * TwipsPerPixel(False)
        End Function

        Public Function TwipsToPixelsX(ByVal x As Double) As Double
            Return x / TwipsPerPixel(True)
        End Function

        Public Function TwipsToPixelsY(ByVal y As Double) As Double
            Return y / TwipsPerPixel(False)
        End Function

        ' VB6 format codes: for a date, n is minutes and h without an AM/PM marker is 24-hour
        ' time; number codes such as "0.0" and "##00" mean the same as in .NET.
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is Date Then Style = Style.Replace("n", "m").Replace("h", "H")
            Return Strings.Format(Expression, Style)
        End Function

        Public Function GetHInstance() As IntPtr
            Return System.Runtime.InteropServices.Marshal.GetHINSTANCE(System.Reflection.Assembly.GetCallingAssembly().ManifestModule)
        End Function

    End Module

    ' A control array of buttons: the designer gives each button its index, and a click on any of
    ' them raises Click with that button as the sender.
    Public Class ButtonArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly buttons As New SortedDictionary(Of Short, Button)

        Public Event Click As EventHandler

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As Button, ByVal Index As Short)
            buttons(Index) = o
            AddHandler o.Click, Sub(sender, e) RaiseEvent Click(sender, e)
        End Sub

        Public Function GetIndex(ByVal o As Button) As Short
            For Each pair In buttons
                If pair.Value Is o Then Return pair.Key
            Next
            Return -1
        End Function

        Public Function Count() As Integer
            Return buttons.Count
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As Button
            Get
                Return buttons(Index)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
