Imports DraveNix.TextBoxLines
Imports System.Threading
Imports System.Net.Sockets
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.SqlTypes
Imports System.Data.SQLite
Imports DraveNix.HttpClient
Imports System.Net.Mail
Imports System.Xml.XPath
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports UCIptModule
Imports DraveNix.IZ4DataClusterDataSetTableAdapters
Imports System.Web
Imports System.Drawing.Text
Imports System.Math
Imports Telerik.WinControls.UI
Imports CSAudioRecorder
Imports System.Media
Imports System.Security.Cryptography
Imports System.Dynamic
Imports ADIFLib
Imports NDde
Imports NDde.Client
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports DraveNix.MMVARITEST.Itones
Imports System.Runtime.CompilerServices
Imports Chilkat
Imports Utility
Imports System.Data.SqlClient
Imports System.Reflection.Emit
Imports System.Media.SoundPlayer
Imports System.Drawing.Imaging
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Utils
Imports VB = Microsoft.VisualBasic
Imports System.Management


Partial Public Class MMVARITEST

	Inherits System.Windows.Forms.Form

End Class
