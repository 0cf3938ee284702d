// Stand-in for the vendor's web services that the program calls (Community, Updater, Register): the methods
// that Program.cs answers over SOAP.
// Community keeps what it is sent (users, account bookmarks and summaries, community favourites) in memory
// for as long as the server runs, and answers from it. Updater offers the version named in the setting OfferedVersion (App.config),
// to be downloaded from the file named in the setting UpdateFile, which Program.cs serves from the Download folder.
// Register is a registration server stand-in: it always refuses.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Linq;
using System.Text;

public class CommunityFavorite
{
    public string Name;
    public string Url;
    public string SiteUrl;
}

public class Community
{
    class User { public int Id; public string Name, Email, Password; }
    class AccountItem { public int AccountId; public string Computer, FileName, Favorite; public DateTime LastUpdate; }
    class Summary { public int AccountId; public string Computer, Text; public int Count; public DateTime LastUpdate; }

    static readonly object Gate = new object();
    static readonly List<User> Users = new List<User>();
    static readonly List<AccountItem> Items = new List<AccountItem>();
    static readonly List<Summary> Summaries = new List<Summary>();
    static readonly List<CommunityFavorite> Favorites = new List<CommunityFavorite>();

    public string CommunityCreateUser(string userName, string email, string password)
    {
        lock (Gate)
        {
            if (Users.Any(u => string.Equals(u.Email, email, StringComparison.OrdinalIgnoreCase)))
                return "ERR: a user with this e-mail exists already";
            var user = new User { Id = Users.Count + 1, Name = userName, Email = email, Password = password };
            Users.Add(user);
            return "OK:" + user.Id;
        }
    }

    public string CommunityValidUser(string userName, string email, string password)
    {
        lock (Gate)
        {
            var user = Users.FirstOrDefault(u => string.Equals(u.Email, email, StringComparison.OrdinalIgnoreCase));
            if (user == null || user.Password != password) return "ERR: wrong e-mail or password";
            return "OK:" + user.Id;
        }
    }

    public bool RequestPassword(string email)
    {
        lock (Gate) return Users.Any(u => string.Equals(u.Email, email, StringComparison.OrdinalIgnoreCase));
    }

    public string CommunityConditions()
    {
        return Convert.ToBase64String(Encoding.ASCII.GetBytes(@"{\rtf1\ansi Shared favourites are visible to every member.\par}"));
    }

    public void CommunityAddFavortie(CommunityFavorite favorite, ref int result)
    {
        lock (Gate) { Favorites.Add(favorite); result = Favorites.Count; }
    }

    public void CommunityStatistics(ref int totalMembers, ref int totalSites, ref int totalFavorites, ref int totalGroups)
    {
        lock (Gate)
        {
            totalMembers = Users.Count;
            totalSites = Favorites.Select(f => f.SiteUrl).Distinct().Count();
            totalFavorites = Favorites.Count + Items.Count;
            totalGroups = Summaries.Select(s => s.AccountId).Distinct().Count();
        }
    }

    public DataSet LibrarySearch(string searchText, string filter, int maxResults)
    {
        var table = new DataTable("LibrarySearch");
        table.Columns.Add("Name"); table.Columns.Add("Url"); table.Columns.Add("SiteUrl");
        lock (Gate)
            foreach (var f in Favorites.Where(f => string.IsNullOrEmpty(searchText)
                     || (f.Name ?? "").IndexOf(searchText, StringComparison.OrdinalIgnoreCase) >= 0
                     || (f.Url ?? "").IndexOf(searchText, StringComparison.OrdinalIgnoreCase) >= 0)
                     .Take(maxResults > 0 ? maxResults : int.MaxValue))
                table.Rows.Add(f.Name, f.Url, f.SiteUrl);
        return Wrap(table);
    }

    public DataSet CountryList(int countryId, int groupId)
    {
        return new DataSet("CountryList");
    }

    public int AccountAddFavortie(string computerName, string fileName, string favorite, int accountId, DateTime lastUpdate)
    {
        lock (Gate)
        {
            Items.RemoveAll(i => i.AccountId == accountId && i.Computer == computerName && i.FileName == fileName);
            Items.Add(new AccountItem { AccountId = accountId, Computer = computerName, FileName = fileName, Favorite = favorite, LastUpdate = lastUpdate });
            return Items.Count(i => i.AccountId == accountId);
        }
    }

    public int AccountRemoveOld(int accountId, string computerName, DateTime lastUpdate)
    {
        lock (Gate) return Items.RemoveAll(i => i.AccountId == accountId && i.Computer == computerName && i.LastUpdate < lastUpdate);
    }

    public bool AccountAddSummary(int accountId, string computerName, string summary, int count, DateTime lastUpdate)
    {
        lock (Gate)
        {
            Summaries.RemoveAll(s => s.AccountId == accountId && s.Computer == computerName);
            Summaries.Add(new Summary { AccountId = accountId, Computer = computerName, Text = summary, Count = count, LastUpdate = lastUpdate });
            return true;
        }
    }

    public int AccountRemoveAll(int accountId, string computerName)
    {
        lock (Gate)
        {
            Summaries.RemoveAll(s => s.AccountId == accountId && s.Computer == computerName);
            return Items.RemoveAll(i => i.AccountId == accountId && i.Computer == computerName);
        }
    }

    public DataSet AccountSummaryList(int accountId, string filter)
    {
        var table = new DataTable("AccountSummaryList");
        table.Columns.Add("ProductName"); table.Columns.Add("Name");
        table.Columns.Add("UserCount", typeof(int)); table.Columns.Add("RenewDate", typeof(DateTime));
        lock (Gate)
            foreach (var s in Summaries.Where(s => s.AccountId == accountId && (string.IsNullOrEmpty(filter) || s.Computer.Contains(filter))))
                table.Rows.Add(s.Computer, s.Text, s.Count, s.LastUpdate);
        return Wrap(table);
    }

    static DataSet Wrap(DataTable table)
    {
        var set = new DataSet(table.TableName);
        set.Tables.Add(table);
        return set;
    }
}

public class Updater
{
    public string GetVersion(ref string downloadUrl, ref string installerPath)
    {
        downloadUrl = "http://localhost:" + WebServicesHost.Port + "/Download/" + ConfigurationManager.AppSettings["UpdateFile"];
        return ConfigurationManager.AppSettings["OfferedVersion"] ?? "";
    }
}

public class Register
{
    // Always refuses: no registration is ever granted by the stand-in.
    public int RegisterUser(string firstName, string lastName, string email, int birthYear, string city, string country, string serialNumber)
    {
        return -1;
    }
}
