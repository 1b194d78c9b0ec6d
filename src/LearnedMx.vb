Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>
''' Cache of provider answers learned per sender domain, kept in memory and
''' persisted to disk between sessions. MX results are stored in
''' <c>learnedmx.txt</c>, Zimbra yes/no answers in <c>learnedzimbra.txt</c>.
''' 
''' Persistent cache format: one <c>domain|RESULT|yyyyMMdd</c> line per
''' learned entry, where <c>domain</c> is the lower-cased sender domain and
''' <c>yyyyMMdd</c> is the UTC date the entry was learned. Entries older than
''' the configured number of days (<c>LearnedCacheDays</c>, default
''' <see cref="DefaultDays"/>) are treated as expired and dropped.
''' </summary>
Public Class LearnedMx

  ''' <summary>Hard ceiling on the number of domains retained per learned-cache
  ''' store. Once a store has reached this limit, brand-new domains are not
  ''' added (existing entries can still be updated).</summary>
  Private Const MaxEntries As Integer = 100000

  ''' <summary>Backing file of the learned MX results.</summary>
  Private Const MxFileName As String = "learnedmx.txt"

  ''' <summary>Backing file of the learned Zimbra flags, holding a
  ''' simple <c>yes</c>/<c>no</c> per domain.</summary>
  Private Const ZimbraFileName As String = "learnedzimbra.txt"

  ''' <summary>Default lifetime for a learned entry (in days), used when the
  ''' setting cannot be read or is less than 1.</summary>
  Friend Const DefaultDays As Integer = 29

  ''' <summary>
  ''' Created only by SaveAll. Loading checks File.Exists, so a missing folder just means an empty
  ''' cache.
  ''' </summary>
  Private ReadOnly Shared StoreFolder As String = Path.Combine(
      Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
      "RALLARIX", "EmailSorter")

  ''' <summary>In-memory MX store, keyed by sender domain; each value holds
  ''' the result and the UTC date the entry was learned.</summary>
  Private Shared mxstore As New ConcurrentDictionary(Of String, LearnedEntry)(StringComparer.OrdinalIgnoreCase)

  ''' <summary>zimbrastore holds the flag for domains <c>no or yes</c>.</summary>
  Private Shared zimbrastore As New ConcurrentDictionary(Of String, LearnedEntry)(StringComparer.OrdinalIgnoreCase)

  Private Shared ReadOnly loadlock As New Object()
  Private Shared loaded As Boolean = False
  Private Shared dirty As Boolean = False
  Private Shared expiryDays As Integer = DefaultDays

  ''' <summary>Cutoff of the last <see cref="ClearOlderThan"/>; disk lines learned before it are
  ''' not merged back in.</summary>
  Private Shared clearedBefore As Date = Date.MinValue

  ''' <summary>Number of lookups answered from the learned stores this session.</summary>
  Private Shared learnedHits As Integer = 0

  ''' <summary>One learned entry: the RESULT for a domain and the UTC date
  ''' it was learned.</summary>
  Private Class LearnedEntry
    Public ReadOnly Result As String
    Public ReadOnly LearnedOn As Date
    Public Sub New(result As String, learnedOn As Date)
      Me.Result = result
      Me.LearnedOn = learnedOn
    End Sub
  End Class

  ''' <summary>Looks up a remembered MX result for the given sender domain.
  ''' Returns <c>True</c> and fills <c>mx</c> with the stored result when an
  ''' unexpired learned entry exists for the domain, counting it as a hit.</summary>
  Public Shared Function TryGetMx(domain As String, ByRef mx As String) As Boolean
    EnsureLoaded()
    Dim entry As LearnedEntry = Nothing
    If Not mxstore.TryGetValue(domain, entry) Then
      Return False
    End If
    If IsExpired(entry) Then
      Return False
    End If
    ' Interlocked because lookups can come from several threads at once.
    Threading.Interlocked.Increment(learnedHits)
    mx = entry.Result
    Return True
  End Function

  ''' <summary>Remembers the MX result learned for <c>domain</c>.
  ''' No-ops for an empty, <c>none</c>, or pipe-containing result.</summary>
  Public Shared Sub RecordMx(domain As String, mx As String)
    ' IsNullOrEmpty must run before Contains, which would fail on Nothing. VB string equality
    ' treats Nothing as empty, so the first test is harmless.
    If mx = "none" OrElse String.IsNullOrEmpty(mx) OrElse mx.Contains("|") Then
      Return
    End If
    EnsureLoaded()
    RecordEntry(mxstore, domain, mx)
  End Sub

  ''' <summary>Looks up a remembered Zimbra yes/no answer for the given sender
  ''' domain. Returns <c>True</c> and fills <c>isZimbra</c> when an unexpired
  ''' learned entry exists for the domain.</summary>
  Public Shared Function TryGetZimbra(domain As String, ByRef isZimbra As Boolean) As Boolean
    EnsureLoaded()
    Dim entry As LearnedEntry = Nothing
    If Not zimbrastore.TryGetValue(domain, entry) Then
      Return False
    End If
    If IsExpired(entry) Then
      Return False
    End If
    Threading.Interlocked.Increment(learnedHits)
    ' Any stored value other than "yes", including an edited file, reads as not Zimbra.
    isZimbra = entry.Result = "yes"
    Return True
  End Function

  ''' <summary>Remembers the yes/no Zimbra answer learned for <c>domain</c>.</summary>
  Public Shared Sub RecordZimbra(domain As String, isZimbra As Boolean)
    EnsureLoaded()
    If isZimbra Then
      RecordEntry(zimbrastore, domain, "yes")
    Else
      RecordEntry(zimbrastore, domain, "no")
    End If
  End Sub

  ''' <summary>Flushes the in-memory stores to disk if anything changed this
  ''' session, after merging in what is already on disk. Failures are
  ''' appended to errorlog.txt.</summary>
  Public Shared Sub SaveAll()
    If Not dirty Then
      Return
    End If
    Try
      Directory.CreateDirectory(StoreFolder)
      ' Re-read so a changed LearnedCacheDays applies to what is written now.
      expiryDays = ReadExpiryDaysFromSettings()
      ' Disk is merged in before writing so that lines saved by another instance since load are
      ' kept. TryAdd lets in-memory entries win for the same domain.
      MergeFromDisk(mxstore, Path.Combine(StoreFolder, MxFileName))
      MergeFromDisk(zimbrastore, Path.Combine(StoreFolder, ZimbraFileName))
      WriteStore(mxstore, Path.Combine(StoreFolder, MxFileName))
      WriteStore(zimbrastore, Path.Combine(StoreFolder, ZimbraFileName))
      ' Cleared only after both files were written.
      dirty = False
    Catch ex As Exception
      Try
        System.IO.File.AppendAllText(
            System.IO.Path.Combine(My.Application.Info.DirectoryPath, "errorlog.txt"),
            Date.Now & " - LearnedMx.SaveAll failed: " & ex.Message & vbCrLf)
      Catch
      End Try
    End Try
  End Sub

  ''' <summary>Removes entries learned more than <c>days</c> days ago from
  ''' both in-memory stores; a value below 1 falls back to
  ''' <see cref="DefaultDays"/>.</summary>
  Public Shared Sub ClearOlderThan(days As Integer)
    ' Zero or negative falls back to 29 days.
    If 1 > days Then
      days = DefaultDays
    End If
    EnsureLoaded()
    clearedBefore = Date.UtcNow.AddDays(-days)
    RemoveOlder(mxstore, days)
    RemoveOlder(zimbrastore, days)
  End Sub

  ''' <summary>Current number of domains stored in the MX cache.</summary>
  Public Shared ReadOnly Property MxEntryCount As Integer
    Get
      EnsureLoaded()
      Return mxstore.Count
    End Get
  End Property

  ''' <summary>Current number of domains stored in the zimbra cache,
  ''' both <c>yes and no</c> answers.</summary>
   Public Shared ReadOnly Property ZimbraEntryCount As Integer
    Get
      EnsureLoaded()
      Return zimbrastore.Count
    End Get
  End Property

  ''' <summary>How many lookups were answered from the learned stores this
  ''' session.</summary>
   Public Shared ReadOnly Property SessionLearnedHits As Integer
    Get
      Return learnedHits
    End Get
  End Property

  ''' <summary>Resets the session hit count.</summary>
  Public Shared Sub ResetSessionStats()
    learnedHits = 0
   End Sub

  ''' <summary>Lazy-loads both backing stores from disk once, on first touch,
  ''' under a lock so concurrent callers don't race the initial read.</summary>
  Private Shared Sub EnsureLoaded()
    ' After the first load this returns without taking the lock. The second check inside the lock
    ' stops a waiting thread from loading twice.
    If loaded Then
      Return
    End If
    SyncLock loadlock
      If loaded Then
        Return
      End If
      expiryDays = ReadExpiryDaysFromSettings()
      MergeFromDisk(mxstore, Path.Combine(StoreFolder, MxFileName))
      MergeFromDisk(zimbrastore, Path.Combine(StoreFolder, ZimbraFileName))
      ' Set last, so the fast path never reports loaded before both stores are filled.
      loaded = True
    End SyncLock
  End Sub

  ''' <summary>Reads unexpired lines from disk into the supplied store.
  ''' Malformed or expired lines are skipped silently. Existing in-memory
  ''' entries take precedence over disk lines for the same domain. Reading
  ''' stops once the store holds <see cref="MaxEntries"/> entries.</summary>
  Private Shared Sub MergeFromDisk(store As ConcurrentDictionary(Of String, LearnedEntry), filePath As String)
    Try
      If Not File.Exists(filePath) Then
        Return
      End If
      For Each line As String In File.ReadLines(filePath)
        Dim domain As String = Nothing
        Dim entry As LearnedEntry = ParseLine(line, domain)
        ' ParseLine sets domain to Nothing whenever it returns Nothing, so this check must come
        ' first. IsExpired would fail on a Nothing entry. Lines older than the last clear stay out.
        If domain Is Nothing OrElse IsExpired(entry) OrElse entry.LearnedOn < clearedBefore Then
          Continue For
        End If
        ' During a save merge the store already holds the session's entries, so disk lines only
        ' fill the slots left under MaxEntries.
        If store.Count >= MaxEntries Then
          Exit For
        End If
        ' TryAdd never overwrites, so a newer answer recorded this session is not replaced by the
        ' older disk line.
        store.TryAdd(domain, entry)
      Next
    Catch
      'A corrupt or locked file should not break sorting; treat as empty
    End Try
  End Sub

  ''' <summary>Parses one <c>domain|RESULT|yyyyMMdd</c> line into
  ''' <paramref name="domain"/> (lower-cased domain, returned by reference,
  ''' <c>Nothing</c> for an unparseable line) and a <c>LearnedEntry</c> carrying
  ''' the stored RESULT and the parsed date. Returns <c>Nothing</c> for any
  ''' malformed line.</summary>
  Private Shared Function ParseLine(line As String, ByRef domain As String) As LearnedEntry
    domain = Nothing
    If line Is Nothing Then
      Return Nothing
    End If
    ' A pipe in the domain or result would give more than three parts. That is why RecordEntry and
    ' RecordMx refuse pipes.
    Dim parts As String() = line.Split("|"c)
    If parts.Length <> 3 Then
      Return Nothing
    End If
    ' Lower-cased to match the keys RecordEntry writes.
    domain = parts(0).Trim().ToLowerInvariant()
    Dim result As String = parts(1).Trim()
    If domain = "" OrElse result = "" Then
      domain = Nothing
      Return Nothing
    End If
    Dim learnedOn As Date
    If Not Date.TryParseExact(parts(2).Trim(), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, learnedOn) Then
      domain = Nothing
      Return Nothing
    End If
    Return New LearnedEntry(result, learnedOn)
  End Function

  ''' <summary>True when the entry was learned more than the configured
  ''' number of days ago.</summary>
  Private Shared Function IsExpired(entry As LearnedEntry) As Boolean
    ' Stored dates carry no time of day, so an entry read from disk counts from midnight UTC. With
    ' 29 days it stays valid until 29 × 24 = 696 hours after that midnight, then lookups miss it.
    Return (Date.UtcNow - entry.LearnedOn).TotalDays > expiryDays
  End Function

  ''' <summary>Stores a result for a domain, stamped with the current UTC date,
  ''' and marks the stores dirty. Empty or pipe-containing values are ignored,
  ''' and new domains are not added once the store is full.</summary>
  Private Shared Sub RecordEntry(store As ConcurrentDictionary(Of String, LearnedEntry), domain As String, result As String)
    Dim key As String = domain.ToLowerInvariant()
    If key = "" OrElse result = "" OrElse key.Contains("|") OrElse result.Contains("|") Then
      Return
    End If
    ' An existing key may still be updated when full; only new domains are refused.
    If store.Count >= MaxEntries AndAlso Not store.ContainsKey(key) Then
      Return
    End If
    ' Overwriting restamps the entry with today's date, which restarts its expiry.
    store(key) = New LearnedEntry(result, Date.UtcNow)
    dirty = True
  End Sub

  ''' <summary>Removes entries older than <c>days</c> from the in-memory copy
  ''' of the store and sets <c>dirty</c> so the next <see cref="SaveAll"/>
  ''' rewrites the files.</summary>
  Private Shared Sub RemoveOlder(store As ConcurrentDictionary(Of String, LearnedEntry), days As Integer)
    ' With days = 29, everything learned before this moment 29 days ago is removed.
    Dim cutoff As Date = Date.UtcNow.AddDays(-days)
    Dim removed As Boolean = False
    ' A snapshot lets entries be removed while iterating.
    For Each pair As KeyValuePair(Of String, LearnedEntry) In store.ToArray()
      If pair.Value.LearnedOn < cutoff Then
        Dim discard As LearnedEntry = Nothing
        If store.TryRemove(pair.Key, discard) Then
          removed = True
        End If
      End If
    Next
    If removed Then
      dirty = True
    End If
  End Sub

  ''' <summary>Rewrites the given store's backing file with its unexpired
  ''' entries, sorted, in the <c>domain|RESULT|yyyyMMdd</c> format. The lines
  ''' are written to a temporary file first, which then replaces the original.
  ''' The temp file is cleaned up on failure and the error is rethrown.</summary>
  Private Shared Sub WriteStore(store As ConcurrentDictionary(Of String, LearnedEntry), finalPath As String)
    Dim lines As New List(Of String)()
    For Each kvp As KeyValuePair(Of String, LearnedEntry) In store
      If IsExpired(kvp.Value) Then
        Continue For
      End If
      ' Only the date is written. After a reload an entry can expire up to a day earlier than it
      ' would have in memory.
      lines.Add(kvp.Key & "|" & kvp.Value.Result & "|" & kvp.Value.LearnedOn.ToString("yyyyMMdd", CultureInfo.InvariantCulture))
    Next
    ' Sorted so saving the same entries yields the same file.
    lines.Sort()
    ' A unique temp name keeps two concurrent saves from writing the same temp file.
    Dim tempPath As String = finalPath & "." & Guid.NewGuid().ToString("N") & ".tmp"
    Try
      File.WriteAllLines(tempPath, lines, New UTF8Encoding(encoderShouldEmitUTF8Identifier:=False))
      If File.Exists(finalPath) Then
        Try
          ' Replace swaps the file in one step. The fallback deletes and then moves, and in
          ' between no file exists, so a loader then finds an empty cache.
          File.Replace(tempPath, finalPath, Nothing)
        Catch ex As IOException
          File.Delete(finalPath)
          File.Move(tempPath, finalPath)
        Catch ex As UnauthorizedAccessException
          File.Delete(finalPath)
          File.Move(tempPath, finalPath)
        End Try
      Else
        File.Move(tempPath, finalPath)
      End If
    Catch
      Try
        If File.Exists(tempPath) Then
          File.Delete(tempPath)
        End If
      Catch
      End Try
      ' Rethrown so SaveAll logs the failure and leaves dirty set, and the next save tries again.
      Throw
    End Try
  End Sub

  ''' <summary>Reads the <c>LearnedCacheDays</c> setting, falling back to
  ''' <see cref="DefaultDays"/> on any failure or a value below 1.</summary>
  Friend Shared Function ReadExpiryDaysFromSettings() As Integer
    Dim days As Integer = DefaultDays
    Try
      ' A missing or unreadable setting keeps the default.
      Dim settings As New My.Settings()
      days = settings.LearnedCacheDays
    Catch
    End Try
    If 1 > days Then
      days = DefaultDays
    End If
    Return days
  End Function

End Class
