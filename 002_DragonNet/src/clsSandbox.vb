''' <summary>
''' Overlays two 16-bit fields on one 32-bit field through explicit offsets and shows the combined
''' value.
''' </summary>
Public Class clsSandbox

    Public Class unionTest

        <System.Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit)>
        Structure test
            <Runtime.InteropServices.FieldOffset(0)> Public v1 As Int16
            <Runtime.InteropServices.FieldOffset(2)> Public v2 As Int16
            <Runtime.InteropServices.FieldOffset(0)> Public vi As Int32
        End Structure

        Public Sub run()
            Dim i As New unionTest.test
            i.v1 = 1
            i.v2 = 2
            ' On a little-endian machine v1 fills the low half, so this shows 1 + 2 * 65536 =
            ' 131073.
            MsgBox(i.vi)
        End Sub


    End Class

End Class
