' Wraps the native PhdlLibrary.dll device and feature calls for managed callers. Each wrapper
' first compares the Windows major version with table entry 8. Below it, the wrapper returns table
' entry 2449 without calling into the library; otherwise it forwards to the matching cdecl import.
' NativeDeviceInfo is the record the device calls fill by reference, PhdlCallback is the delegate
' type for native callbacks, and the helpers marshal strings or integers into unmanaged memory.
Imports System.Runtime.InteropServices

Module NativeLicenseInterop

    Public Class NativeLicenseApi

#Region "DLL"

        ''' <summary>
        ''' These imports use the cdecl convention. If a declared signature or convention does not
        ''' match the native export, the stack becomes unbalanced.
        ''' </summary>
        <DllImport("PhdlLibrary.dll", CallingConvention:=CallingConvention.Cdecl)>
        Private Shared Function Phdl_IOW(ByRef deviceInfo As NativeDeviceInfo) As Integer
        End Function

        <DllImport("PhdlLibrary.dll", CallingConvention:=CallingConvention.Cdecl)>
        Private Shared Function Phdl_ICW(ByRef deviceInfo As NativeDeviceInfo) As Integer
        End Function

        <DllImport("PhdlLibrary.dll", CallingConvention:=CallingConvention.Cdecl)>
        Private Shared Function Phdl_SDOTF() As Integer
        End Function

        ''' <summary>
        ''' Callback is marshaled as a function pointer. The delegate object must stay reachable for
        ''' as long as native code may call it.
        ''' </summary>
        <DllImport("PhdlLibrary.dll", CallingConvention:=CallingConvention.Cdecl)>
        Private Shared Function Phdl_SDOTFAC(ByVal Callback As PhdlCallback, ByVal ProgressBarCallback As IntPtr) As Integer
        End Function

        <DllImport("PhdlLibrary.dll", CallingConvention:=CallingConvention.Cdecl)>
        Private Shared Function Phdl_NRDS() As Integer
        End Function

        <DllImport("PhdlLibrary.dll", CallingConvention:=CallingConvention.Cdecl)>
        Private Shared Function Phdl_PIC() As Integer
        End Function

        <DllImport("PhdlLibrary.dll", CallingConvention:=CallingConvention.Cdecl)>
        Private Shared Function Phdl_SIFW(ByVal Option_Num As Integer, ByVal Input As IntPtr) As Integer
        End Function

#End Region

#Region "Calls"

        ''' <summary>
        ''' The attribute makes the marshaled pointer use cdecl to match the imports, instead of the
        ''' platform default convention.
        ''' </summary>
        <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
        Public Delegate Sub PhdlCallback(ByVal level As Integer, ByVal value As IntPtr)

        ''' <summary>
        ''' Returns one CoTaskMem block of pointers, each to a separately allocated UTF-16 copy. The
        ''' caller owns every allocation and must free each string and then the block with
        ''' Marshal.FreeCoTaskMem. For example, three strings in a 64-bit process give a 24-byte
        ''' block plus three string allocations. A Nothing array throws at items.Length.
        ''' </summary>
        Public Shared Function ToUnmanagedStringArray(ByVal items() As String) As IntPtr
            Dim i As Integer
            Dim iCount As Integer
            Dim ptrArray() As IntPtr
            Dim arrayPtr As IntPtr

            iCount = items.Length

            ReDim ptrArray(iCount - ConstantTable2.ConstantHashValue(1))

            arrayPtr = Marshal.AllocCoTaskMem(IntPtr.Size * iCount)

            For i = ConstantTable2.ConstantHashValue(0) To iCount - ConstantTable2.ConstantHashValue(1)
                ptrArray(i) = Marshal.StringToCoTaskMemUni(items(i))
            Next

            ' Copies the pointers into the unmanaged block in order, so native element i points at
            ' items(i).
            Marshal.Copy(ptrArray, ConstantTable2.ConstantHashValue(0), arrayPtr, iCount)

            ToUnmanagedStringArray = arrayPtr

        End Function

#End Region

#Region "Methods"

        ''' <summary>
        ''' P/Invoke binds an import on its first call, so this version guard keeps the DLL from
        ''' loading at all on older systems. Every wrapper below repeats the same guard and return
        ''' code.
        ''' </summary>
        Friend Shared Function GetDeviceInfoChecked(ByRef deviceInfo As NativeDeviceInfo) As Integer
            If Environment.OSVersion.Version.Major < ConstantTable2.ConstantHashValue(8) Then
                GetDeviceInfoChecked = ConstantTable2.ConstantHashValue(2449)
                Exit Function
            End If
            GetDeviceInfoChecked = Phdl_IOW(deviceInfo)
        End Function

        Friend Shared Function GetNextDeviceChecked(ByRef deviceInfo As NativeDeviceInfo) As Integer
            If Environment.OSVersion.Version.Major < ConstantTable2.ConstantHashValue(8) Then
                GetNextDeviceChecked = ConstantTable2.ConstantHashValue(2449)
                Exit Function
            End If
            GetNextDeviceChecked = Phdl_ICW(deviceInfo)
        End Function

        Friend Shared Function OpenDeviceChecked() As Integer
            If Environment.OSVersion.Version.Major < ConstantTable2.ConstantHashValue(8) Then
                OpenDeviceChecked = ConstantTable2.ConstantHashValue(2449)
                Exit Function
            End If
            OpenDeviceChecked = Phdl_SDOTF()
        End Function

        Friend Shared Function OpenDeviceCallbackChecked(ByVal Callback2 As PhdlCallback, ByVal ProgressBarCallback As IntPtr) As Integer
            If Environment.OSVersion.Version.Major < ConstantTable2.ConstantHashValue(8) Then
                OpenDeviceCallbackChecked = ConstantTable2.ConstantHashValue(2449)
                Exit Function
            End If
            OpenDeviceCallbackChecked = Phdl_SDOTFAC(Callback2, ProgressBarCallback)
        End Function

        Friend Shared Function ResetDeviceChecked() As Integer
            If Environment.OSVersion.Version.Major < ConstantTable2.ConstantHashValue(8) Then
                ResetDeviceChecked = ConstantTable2.ConstantHashValue(2449)
                Exit Function
            End If
            ResetDeviceChecked = Phdl_NRDS()
        End Function

        Friend Shared Function ReadPicChecked() As Integer
            If Environment.OSVersion.Version.Major < ConstantTable2.ConstantHashValue(8) Then
                ReadPicChecked = ConstantTable2.ConstantHashValue(2449)
                Exit Function
            End If
            ReadPicChecked = Phdl_PIC()
        End Function

        ''' <summary>
        ''' The option numbers from table entries 6, 121 and 65 pass Input as a pinned unsigned
        ''' 32-bit value; every other option passes it as a UTF-16 string. Both buffers are released
        ''' right after the call, so the native side must not keep the pointer.
        ''' </summary>
        Friend Shared Function WriteFeatureChecked(ByVal Option_Num As Integer, ByVal Input As Object) As Integer

            Dim phandle As GCHandle
            Dim holder2 As IntPtr

            If Environment.OSVersion.Version.Major < ConstantTable2.ConstantHashValue(8) Then
                WriteFeatureChecked = ConstantTable2.ConstantHashValue(2449)
                Exit Function
            End If


            If Option_Num = ConstantTable2.ConstantHashValue(6) OrElse Option_Num = ConstantTable2.ConstantHashValue(121) OrElse
            Option_Num = ConstantTable2.ConstantHashValue(65) Then
                ' CUInt runs before the native call, so a negative or non-numeric Input raises an
                ' exception and nothing is sent. Pinning keeps the boxed value at a fixed address
                ' while its pointer is in use.
                phandle = GCHandle.Alloc(CUInt(Input), GCHandleType.Pinned)
                holder2 = phandle.AddrOfPinnedObject
                WriteFeatureChecked = Phdl_SIFW(Option_Num, holder2)
                phandle.Free()
            Else

                Dim holder As IntPtr
                holder = Marshal.StringToCoTaskMemUni(CStr(Input))
                WriteFeatureChecked = Phdl_SIFW(Option_Num, holder)
                Marshal.FreeCoTaskMem(holder)
            End If

        End Function

#End Region

    End Class

    ''' <summary>
    ''' Visual Basic lays out structures sequentially by default, so field order defines the native
    ''' layout. The reserved fields hold their places, and removing or reordering any field shifts
    ''' everything after it. Each string is marshaled as a pointer to UTF-16 text.
    ''' </summary>
    Friend Structure NativeDeviceInfo
        <MarshalAs(UnmanagedType.LPWStr)>
        Public ProductId As String

        <MarshalAs(UnmanagedType.LPWStr)>
        Public Manufacturer As String

        <MarshalAs(UnmanagedType.LPWStr)>
        Public Model As String

        <MarshalAs(UnmanagedType.LPWStr)>
        Public SerialNumber As String

        <MarshalAs(UnmanagedType.LPWStr)>
        Private Reserved As String

        Public Handle1 As IntPtr

        Public Handle2 As IntPtr

        Public Handle3 As IntPtr

        Private Reserved1 As Integer
        Private Reserved2 As Integer
        Private Reserved3 As UInteger
        Private Reserved4 As UInteger
        Private Reserved5 As UInteger
        Private Reserved6 As Integer
        Private Reserved7 As UInteger
        Private Reserved8 As UInteger
    End Structure


End Module
