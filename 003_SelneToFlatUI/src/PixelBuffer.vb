' Keeps a bitmap's pixel bytes and its row layout (width, stride, height) as plain mutable
' properties, next to fields for a source bitmap, its BitmapData and a scan pointer. The setters
' store values without checks, so callers must keep Pixels and the dimensions consistent.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports SelneTo.FlatUI.Controls
Imports System.Windows.Forms.VisualStyles

Friend Class PixelBuffer
#Region " Variables "

    Private ReadOnly sourceBitmap As Bitmap
    Private scan0 As IntPtr
    Private bitmapData As BitmapData
    Private pixelsValue As Byte()

    Private widthValue As Integer
    Private strideValue As Integer
    Private heightValue As Integer

#End Region

#Region " Properties "

    ''' <summary>
    ''' Both accessors pass the array reference itself, so writing through the returned array
    ''' changes this buffer's bytes directly.
    ''' </summary>
    Public Property Pixels() As Byte()
        Get
            Return pixelsValue
        End Get
        Set
            pixelsValue = Value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return widthValue
        End Get
        Set
            widthValue = Value
        End Set
    End Property

    Public Property Stride() As Integer
        Get
            Return strideValue
        End Get
        Set
            strideValue = Value
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return heightValue
        End Get
        Set
            heightValue = Value
        End Set
    End Property

#End Region

End Class
