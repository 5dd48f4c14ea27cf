' Writes the seven leagues that the program bundles (My.Resources AFL ... WAFL) as the splash
' screen reads them: BinaryFormatter-serialized FTLibrary.League objects made with the program's
' own classes. The build of LanmeRel runs it and embeds the files it writes (see LanmeRel.vbproj).
' Each club gets a placeholder squad of 30 numbered players, with IDs unique over all leagues.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Module-level state is kept in _lastPlayerID, so Main has to run the seven Save calls in one
''' process for player IDs to stay unique across the seven files.
''' </summary>
Module BundledLeagues

    Private Const SquadSize As Integer = 30

    ''' <summary>
    ''' Starts at 0 and is never reset, so IDs follow the order of the Save calls: AFL's 18 clubs
    ''' take IDs 1 to 540, and NEAFL's first player gets 541. Reordering or removing a Save call
    ''' shifts every later league's IDs.
    ''' </summary>
    Private _lastPlayerID As Integer

    Sub Main(args As String())
        ' The output folder is the first argument and must be given. CreateDirectory does nothing
        ' if the folder already exists.
        Directory.CreateDirectory(args(0))

        ' The second argument names the file (resourceName & ".dat") and the third is the league's
        ' display name. Only TAC Cup uses two different values, because its resource name cannot
        ' contain a space.
        Save(args(0), "AFL", "AFL", "MCG|Etihad Stadium|Adelaide Oval|Gabba|SCG|Patersons Stadium|Simonds Stadium|Metricon Stadium|Spotless Stadium",
             "Adelaide|Brisbane Lions|Carlton|Collingwood|Essendon|Fremantle|Geelong|Gold Coast|GWS Giants|Hawthorn|Melbourne|North Melbourne|Port Adelaide|Richmond|St Kilda|Sydney|West Coast|Western Bulldogs")
        Save(args(0), "NEAFL", "NEAFL", "Manuka Oval|Blacktown International Sportspark|Metricon Stadium|Graham Road|Fankhauser Reserve",
             "Aspley|Brisbane Lions|Canberra|Eastlake|Gold Coast|GWS Giants|Morningside|Redland|Sydney|Sydney University")
        Save(args(0), "SANFL", "SANFL", "Adelaide Oval|Glenelg Oval|Prospect Oval|Norwood Oval|Alberton Oval|Noarlunga Oval|Unley Oval|Richmond Oval|Woodville Oval|Elizabeth Oval",
             "Adelaide|Central District|Glenelg|North Adelaide|Norwood|Port Adelaide|South Adelaide|Sturt|West Adelaide|Woodville-West Torrens")
        Save(args(0), "TAC_Cup", "TAC Cup", "Queen Elizabeth Oval|Highgate Reserve|Shepley Oval|Box Hill City Oval|Kardinia Park|Morwell Recreation Reserve|Mars Stadium|Norm Minns Oval|Preston City Oval|Warrawee Park|Trevor Barker Beach Oval|Williamstown Football Ground",
             "Bendigo Pioneers|Calder Cannons|Dandenong Stingrays|Eastern Ranges|Geelong Falcons|Gippsland Power|GWV Rebels|Murray Bushrangers|Northern Knights|Oakleigh Chargers|Sandringham Dragons|Western Jets")
        Save(args(0), "TSL", "TSL", "Blundstone Arena|Aurora Stadium|KGV Oval|West Park Oval|Devonport Oval|North Hobart Oval",
             "Burnie Dockers|Clarence|Devonport|Glenorchy|Hobart|Kingborough Tigers|Lauderdale|Launceston|North Launceston|South Launceston")
        Save(args(0), "VFL", "VFL", "Box Hill City Oval|Casey Fields|Piranha Park|Victoria Park|Windy Hill|Whitten Oval|Frankston Park|Simonds Stadium|Eureka Stadium|Ikon Park|North Port Oval|Punt Road Oval|Trevor Barker Beach Oval|Avalon Airport Oval|Williamstown Football Ground",
             "Box Hill Hawks|Casey Scorpions|Coburg|Collingwood|Essendon|Footscray|Frankston|Geelong|North Ballarat|Northern Blues|Port Melbourne|Richmond|Sandringham|Werribee|Williamstown")
        Save(args(0), "WAFL", "WAFL", "Claremont Oval|East Fremantle Oval|Leederville Oval|Rushton Park|Lathlain Park|Fremantle Oval|Steel Blue Oval|Bassendean Oval|Arena Joondalup",
             "Claremont|East Fremantle|East Perth|Peel Thunder|Perth|South Fremantle|Subiaco|Swan Districts|West Perth")
    End Sub

    Private Sub Save(folder As String, resourceName As String, name As String, venues As String, clubs As String)
        ' All seven leagues get the same Version, and by League's rule a higher number replaces a
        ' lower one.
        Dim league As New League With {.Name = name, .Version = 20140101}

        ' Split keeps the listed order and any duplicates. A venue such as Simonds Stadium can
        ' appear in more than one league because each league has its own list.
        For Each venue In venues.Split("|"c)
            league.Venues.Add(venue)
        Next

        For Each club In clubs.Split("|"c)
            Dim team As New Team With {.Name = club}
            ' The loop variable becomes both the shirt number and the last name, as strings, so
            ' every team has players "1" to "30". Only the ID is unique.
            For number = 1 To SquadSize
                ' The counter is incremented before it is used, so the first ID is 1 and no player
                ' ever gets 0.
                _lastPlayerID += 1
                team.Players.Add(New Player With {.ID = _lastPlayerID, .FirstName = "Player", .LastName = CStr(number), .Number = CStr(number)})
            Next
            league.Teams.Add(team)
        Next

        ' FileMode.Create overwrites a file left by an earlier run. Using closes the stream even
        ' if Serialize throws.
        Using file As New FileStream(Path.Combine(folder, resourceName & ".dat"), FileMode.Create)
            Dim formatter As New BinaryFormatter
            formatter.Serialize(file, league)
        End Using
    End Sub

End Module
