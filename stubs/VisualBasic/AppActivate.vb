' Stand-in for Microsoft.VisualBasic's AppActivate(ProcessId), which the sound-tool menu calls to
' bring the running TransMaker forward: Mono's runtime only activates a form of the calling process
' and does nothing for another one. Compiled into DMap, in its own namespace, so it is found before
' the imported Microsoft.VisualBasic one. Through libX11 it raises and focuses the mapped top-level
' window whose _NET_WM_PID is the process id (the TransMaker stand-in marks its window so), and
' throws, as VB does, when the process has no such window.
Imports System.Runtime.InteropServices

Friend Module AppActivateStandIn

  Public Sub AppActivate(ByVal ProcessId As Integer)
    Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
    Dim pidAtom As IntPtr = XInternAtom(display, "_NET_WM_PID", False)
    Dim root, parent, children As IntPtr, count As Integer, found As Boolean
    XQueryTree(display, XDefaultRootWindow(display), root, parent, children, count)
    For i As Integer = 0 To count - 1
      Dim window As IntPtr = Marshal.ReadIntPtr(children, i * IntPtr.Size)
      Dim type, items, bytesAfter, data As IntPtr, format As Integer, attributes As XWindowAttributes
      XGetWindowProperty(display, window, pidAtom, IntPtr.Zero, New IntPtr(1), False, New IntPtr(6), type, format, items, bytesAfter, data)
      If data = IntPtr.Zero Then Continue For
      Dim pid As Long = If(items = IntPtr.Zero, -1, Marshal.ReadIntPtr(data).ToInt64())
      XFree(data)
      If pid = ProcessId AndAlso XGetWindowAttributes(display, window, attributes) <> 0 AndAlso attributes.mapState = 2 Then ' IsViewable
        XRaiseWindow(display, window)
        XSetInputFocus(display, window, 1, IntPtr.Zero) ' RevertToPointerRoot (X's default), CurrentTime
        found = True
        Exit For
      End If
    Next
    XFree(children)
    XFlush(display)
    XCloseDisplay(display)
    If Not found Then Throw New ArgumentException("Process '" & ProcessId & "' was not found.")
  End Sub

  <StructLayout(LayoutKind.Sequential)> Friend Structure XWindowAttributes
    Dim x, y, width, height, borderWidth, depth As Integer
    Dim visual, root As IntPtr
    Dim windowClass, bitGravity, winGravity, backingStore As Integer
    Dim backingPlanes, backingPixel As IntPtr
    Dim saveUnder As Integer
    Dim colormap As IntPtr
    Dim mapInstalled, mapState As Integer
    Dim allEventMasks, yourEventMask, doNotPropagateMask As IntPtr
    Dim overrideRedirect As Integer
    Dim screen As IntPtr
  End Structure

  Friend Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
  Friend Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal display As IntPtr) As IntPtr
  Friend Declare Function XInternAtom Lib "libX11.so.6" (ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
  Friend Declare Function XQueryTree Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
  Friend Declare Function XGetWindowProperty Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal [property] As IntPtr, ByVal offset As IntPtr, ByVal length As IntPtr, ByVal delete As Boolean, ByVal requested As IntPtr, ByRef type As IntPtr, ByRef format As Integer, ByRef items As IntPtr, ByRef bytesAfter As IntPtr, ByRef data As IntPtr) As Integer
  Friend Declare Function XGetWindowAttributes Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef attributes As XWindowAttributes) As Integer
  Private Declare Function XRaiseWindow Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr) As Integer
  Private Declare Function XSetInputFocus Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal revertTo As Integer, ByVal time As IntPtr) As Integer
  Private Declare Function XFlush Lib "libX11.so.6" (ByVal display As IntPtr) As Integer
  Friend Declare Function XFree Lib "libX11.so.6" (ByVal data As IntPtr) As Integer
  Friend Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal display As IntPtr) As Integer

End Module
