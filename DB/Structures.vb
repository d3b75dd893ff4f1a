' Plain record structures for feed channels, feed items, sticky-news categories, channel settings
' and categories, plus a constructor that stores the new instance in the shared InstanceReferences
' holder.
Imports System.Drawing

Public Class Structures

#Region "Declarations"

  Public Structure sChannelListArray
    Dim ChannelID As Integer
    Dim ChannelURL As String 'URL of the Channel
    Dim Title As String 'Title of the Feed
    Dim Link As String 'Link to the Website the feed belongs to
    Dim UnreadItems As Integer
  End Structure

  Public Structure sItemsListArray
    Dim ItemID As Long
    Dim Title As String
    Dim Link As String
    Dim PubDate As DateTime
    Dim MarkAsRead As Boolean
    Dim EnclosureUrl As String
    Dim EnclosureType As String

  End Structure

  Public Structure sStickyNewsCategoryListArray
    Dim CategoryID As Integer
    Dim Name As String
    Dim UnreadItems As Integer
  End Structure

  Public Structure sChannelProperties
    Dim ChannelURL As String
    Dim Title As String
    Dim TTL As Integer
    ''' <summary>
    ''' Held as text, unlike the DateTime PubDate in item records.
    ''' </summary>
    Dim LastUpdate As String
    Dim MaxItems As Integer
  End Structure


  Public Structure sCategoryListArray
    Dim CategoryID As Integer
    Dim Category As String
  End Structure

#End Region


  Sub New()
    ' Each construction overwrites this shared reference, so only the latest instance stays
    ' reachable through it.
    InstanceReferences.StructuresClass = Me
  End Sub


End Class
