' Lists a folder's immediate contents into a DataTable for display, with each row carrying the
' name, size in kilobytes, creation time, extension, a small image and the full path. Subfolders
' are added first, with size zero, no extension and a fixed folder image. Files follow, each with
' the icon the Windows shell associates with it. File icons come from GetShellIcon, which asks
' Shell32 for a native icon handle and wraps it in an Icon; the caller copies it to a bitmap and
' then destroys that handle.
Imports System.IO
Imports ObredexResources
Imports ObredexComponents
Imports System.Reflection
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Module KlasorIcerigi
    Public Function klasoryukle(ByVal yol As String) As DataTable
        Try
            ' Files are read here, but subfolder rows are added to the table before any file rows,
            ' so folders come first.
            Dim dosyalar() As String = IO.Directory.GetFiles(yol)

            Dim dt As New DataTable

            dt.Columns.Add("name", GetType(String))
            dt.Columns.Add("boyut", GetType(Decimal))
            dt.Columns.Add("tarih", GetType(DateTime))
            dt.Columns.Add("uzanti", GetType(String))
            dt.Columns.Add("resim", GetType(Image))
            dt.Columns.Add("fullname", GetType(String))
            dt.Columns.Add("fullname2", GetType(String))

            ' Alt klasörleri ekle

            Dim dizinler As String() = IO.Directory.GetDirectories(yol)

            For Each dizin In dizinler

                ' A FileInfo built on a directory path still supplies the name, times and full
                ' path; its length is not used, and the size is fixed at zero.
                Dim di As New System.IO.FileInfo(dizin), dosyaAdı As String = di.Name, uzanti As String = ""
                Dim boyut As Long = "0", oluşturmaZamanı As DateTime = di.CreationTime
                Dim degistirmeZamanı As DateTime = di.LastWriteTime, tamYol As String = di.FullName
                dt.Rows.Add(dosyaAdı.ToString, boyut / "1024", oluşturmaZamanı, uzanti, My.Resources.folder_16px, di.FullName, di.LastWriteTime)

            Next


            For Each dosya As String In dosyalar

                Dim di As New System.IO.FileInfo(dosya)
                Dim dosyaAdı As String = di.Name
                Dim uzanti As String = di.Extension.ToString
                Dim boyut As Long = di.Length
                Dim oluşturmaZamanı As DateTime = di.CreationTime
                Dim degistirmeZamanı As DateTime = di.LastWriteTime
                Dim tamYol As String = di.FullName
                Dim img As Image
                Try
                    Dim ico As Icon = GetShellIcon(di.FullName)
                    ' ToBitmap makes the image the row keeps, so the native handle is released in
                    ' Finally whether or not that conversion succeeds.
                    Try
                        img = ico.ToBitmap
                    Finally
                        DestroyIcon(ico.Handle)
                        ico.Dispose()
                    End Try
                Catch ex As Exception
                    ' A failure in getting or converting the shell icon falls back to a bundled
                    ' image, so one problem file does not stop the listing.
                    img = My.Resources.planlama16
                End Try
                ' Dividing by 1024 stores kilobytes in the Decimal column: a 1536-byte file gives
                ' 1.5.
                dt.Rows.Add(dosyaAdı.ToString, boyut / "1024", oluşturmaZamanı, uzanti, img, di.FullName, di.LastWriteTime)

            Next

            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Field order and the fixed string sizes must follow the native SHFILEINFO layout, because
    ''' Marshal.SizeOf(info) is passed to Shell32 as the structure size.
    ''' </summary>
    Private Structure SHFILEINFO
        Public IconHandle As IntPtr  ' : icon
        Public IconIndex As Integer  ' : icon index
        Public Attributes As Integer ' : SFGAO_ flags
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public DisplayString As String ' : display name (or path)
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Public TypeName As String ' : type name
    End Structure

    Private Declare Auto Function SHGetFileInfo Lib "Shell32.dll" (ByVal path As String, ByVal attributes As Integer, ByRef info As SHFILEINFO, ByVal infoSize As Integer, ByVal flags As Integer) As IntPtr

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    Public Function GetShellIcon(ByVal path As String) As System.Drawing.Icon
        Dim info As New SHFILEINFO()
        ' Flag &H100 asks for an icon handle to be filled in. A zero return is turned into an
        ' exception, which klasoryukle catches per file.
        Dim rc As IntPtr = SHGetFileInfo(path, 0, info, Marshal.SizeOf(info), &H100)
        If (rc = IntPtr.Zero) Then
            Throw New ApplicationException("Could not retrieve icon")
        End If

        Dim types As Type() = {GetType(IntPtr)}
        ' The non-public Icon constructor taking an IntPtr is looked up and invoked through
        ' reflection to wrap the handle returned by the shell.
        Dim cons As ConstructorInfo = GetType(Icon).GetConstructor(BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, types, Nothing)
        Dim values As Object() = {info.IconHandle}
        Dim result As Icon = CType(cons.Invoke(values), Icon)

        Return result
    End Function

End Module
