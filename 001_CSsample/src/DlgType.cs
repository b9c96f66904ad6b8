/*
 * Declares four callback delegate signatures; every one takes a port number, an event code and an
 * int pParam.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// lpData is marshalled as a BSTR, so the callback receives a managed string copy of the data.
	/// </summary>
	public delegate int CallBack (	[MarshalAs( UnmanagedType.I2 )] short	iPortNo,
									[MarshalAs( UnmanagedType.I4 )] int	lEvent,
									[MarshalAs( UnmanagedType.BStr )] string	lpData,
									[MarshalAs( UnmanagedType.I2 )] short 	iDataLength,
									[MarshalAs( UnmanagedType.I4 )] int		pParam );

	/// <summary>
	/// The byte pointer passes the raw data without string conversion, which requires compiling
	/// with unsafe code allowed.
	/// </summary>
	public unsafe delegate int CallBack2 (	short	iPortNo,
											int		lEvent,
											byte* 	lpData,
											short 	iDataLength,
											int 	pParam );

	public delegate int CallBack3 (	short iPortNo,
									int lBufferLength,
									int lEvent,
									int pParam);

	public delegate int CallBack4 (	[MarshalAs( UnmanagedType.I2 )] short	iPortNo,
									[MarshalAs( UnmanagedType.I4 )] int	lEvent,
									[MarshalAs( UnmanagedType.BStr )] string	lpData,
									[MarshalAs( UnmanagedType.I2 )] short 	iDataLength,
									[MarshalAs( UnmanagedType.I4 )] int		pParam );

}
