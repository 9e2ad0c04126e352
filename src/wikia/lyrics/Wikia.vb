' Declares one delegate type for each remote lyrics operation. Each delegate defines the handler
' signature for that operation's completion notice: an Object sender plus an argument object whose
' type is named after the same operation. The delegates hold no state and need no call order.
' Because each delegate pairs only with its own argument type, a handler written for one operation
' does not fit another's. Option Strict Off allows late binding and implicit narrowing conversions
' anywhere in this file.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Namespace wikia.lyrics
    
    ''' <summary>
    ''' The sender arrives typed as Object, so a handler must cast it before it can use members of
    ''' whatever raised the notice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getSongCompletedEventHandler(ByVal sender As Object, ByVal e As getSongCompletedEventArgs)
    
    ''' <summary>
    ''' This delegate stays separate from the getSong one because its argument type differs.
    ''' Renaming either argument class means changing the delegate that names it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getSongResultCompletedEventHandler(ByVal sender As Object, ByVal e As getSongResultCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getTopSongsCompletedEventHandler(ByVal sender As Object, ByVal e As getTopSongsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub checkSongExistsCompletedEventHandler(ByVal sender As Object, ByVal e As checkSongExistsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub searchSongsCompletedEventHandler(ByVal sender As Object, ByVal e As searchSongsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getArtistCompletedEventHandler(ByVal sender As Object, ByVal e As getArtistCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub searchArtistsCompletedEventHandler(ByVal sender As Object, ByVal e As searchArtistsCompletedEventArgs)
    
    ''' <summary>
    ''' Each post operation (artist, album, song and the flags variant) has its own delegate and
    ''' argument type, so their handlers are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub postArtistCompletedEventHandler(ByVal sender As Object, ByVal e As postArtistCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getAlbumCompletedEventHandler(ByVal sender As Object, ByVal e As getAlbumCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub searchAlbumsCompletedEventHandler(ByVal sender As Object, ByVal e As searchAlbumsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub postAlbumCompletedEventHandler(ByVal sender As Object, ByVal e As postAlbumCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getSOTDCompletedEventHandler(ByVal sender As Object, ByVal e As getSOTDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getHometownCompletedEventHandler(ByVal sender As Object, ByVal e As getHometownCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub postSongCompletedEventHandler(ByVal sender As Object, ByVal e As postSongCompletedEventArgs)
    
    ''' <summary>
    ''' The underscore is part of the identifier and must be kept wherever this delegate or its
    ''' argument type is referenced.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub postSong_flagsCompletedEventHandler(ByVal sender As Object, ByVal e As postSong_flagsCompletedEventArgs)
End Namespace
