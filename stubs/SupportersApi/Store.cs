// Stands in for the supporter-card app's REST API service (the host that Data/RESTClient.cs calls): the
// records it keeps (supporters, sessions, cards, one-time codes, beneficiaries, posts, likes, comments,
// notifications, channels, partners, transactions), in memory, and the rules the app relies on.
// Messages that the real service sends by e-mail or SMS (one-time codes) go to Outbox and to the log.
using System.Security.Cryptography;
using System.Text.Json;
using System.Text.RegularExpressions;

namespace SupportersApi;

public class ApiError(int status, string code, string msg) : Exception(msg)
{
    public int Status = status;
    public string Code = code;
}

public class Supporter
{
    public string Id = "", Status = "Active";
    public string? Firstname, Surname, IdNumber, PassportNumber, DateOfBirth, Email, Cellno;
    public byte[] Salt = RandomNumberGenerator.GetBytes(16), PasswordHash = [];
    public DateTime? PreferencesSetAt;
    public List<string> Beneficiaries = [], Devices = [];
    public List<Channel> Channels = [];

    public void SetPassword(string password) => PasswordHash = Hash(password);
    public bool HasPassword(string? password) => password != null && CryptographicOperations.FixedTimeEquals(Hash(password), PasswordHash);
    byte[] Hash(string password) => Rfc2898DeriveBytes.Pbkdf2(password, Salt, 10000, HashAlgorithmName.SHA256, 32);
}

public class Channel { public string Type = "", Label = "", Handle = "", Consent = "1", Mandatory = "0", Contractual = "1", Marketing = "0"; }
public class Session { public string Token = ""; public Supporter Supporter = null!; public DateTime Expires; }
public class Otp { public string Token = "", Code = "", To = ""; public DateTime Expires; public bool Used; }
public record Message(string to, string channel, string text, DateTime sent);
public class Account { public string Id = "", SupporterId = "", SwipeIdentifier = "", SystemId = "1", Description = ""; public DateTime Created; }
public class Notification { public string Id = "", SupporterId = "", Type = "", Text = "", Status = "sent"; public DateTime Sent; }
public class Interaction { public string Id = "", SupporterId = "", Supporter = "", Type = "", Comment = ""; public DateTime Created; }

public class Beneficiary
{
    public string Id = "", Name = "", TypeId = "", Type = "", RegionId = "", Region = "", Description = "", Keywords = "";
    public string? Email, Tellno, Website, Address1, Address2, Postcode, Learners, RaisedLastMonth;
    public bool Featured;
    public int Supporters;
}

public class Post
{
    public string Id = "", BeneficiaryId = "", Title = "", Description = "", Type = "post";
    public string? Location, EventDate;
    public DateTime Published;
    public int Shares;
    public List<Interaction> Interactions = [];
}

public class NewsArticle { public string Title = "", Description = "", Link = "", Hero = "", Thumbnail = "", Category = ""; public DateTime Published; }
public class Partner { public string Id = "", Name = "", Region = "", Address = "", Tellno = "", Website = "", Keywords = ""; public double Latitude, Longitude; public bool National; }
public class Transaction { public string Id = "", CardNumber = "", PartnerId = "", Amount = ""; public DateTime Date; }

/// <summary>The plain data the service starts with (seed.json).</summary>
public class Seed
{
    public List<Beneficiary> Beneficiaries { get; set; } = [];
    public List<Post> Posts { get; set; } = [];
    public List<NewsArticle> News { get; set; } = [];
    public List<Partner> Partners { get; set; } = [];
    public List<Transaction> Transactions { get; set; } = [];
}

public class Store(Seed seed, ILogger log)
{
    public const string CardPrefix = "590001", LinkedCardPrefix = "600785";
    public readonly Seed Data = seed;
    public readonly List<Supporter> Supporters = [];
    public readonly List<Account> Accounts = [];
    public readonly List<Session> Sessions = [];
    public readonly List<Otp> Otps = [];
    public readonly List<Message> Outbox = [];
    public readonly List<Notification> Notifications = [];
    int nextId = 1000;

    public static Store Load(string path, ILogger log) =>
        new(JsonSerializer.Deserialize<Seed>(File.ReadAllText(path), new JsonSerializerOptions { PropertyNameCaseInsensitive = true, IncludeFields = true })!, log);

    public static bool Blank(string? s) => string.IsNullOrWhiteSpace(s);
    public static string Digits(string? s) => Regex.Replace(s ?? "", "[^0-9]", "");
    // An e-mail address or a cellphone number, written the way the app may send either.
    static string Handle(string? s) => s != null && s.Contains('@') ? s.Trim().ToUpperInvariant() : Digits(s);
    static ApiError Refuse(string code, string msg) => new(400, code, msg);
    string NewId() => (nextId++).ToString();
    static string NewToken() => Convert.ToHexString(RandomNumberGenerator.GetBytes(24)).ToLowerInvariant();

    public Session NewSession(Supporter s)
    {
        var t = new Session { Token = NewToken(), Supporter = s, Expires = DateTime.UtcNow.AddDays(30) };
        Sessions.Add(t);
        return t;
    }

    public Session? FindSession(string? token) => Sessions.FirstOrDefault(t => t.Token == token && t.Expires > DateTime.UtcNow);

    public Session? Login(string? cardNumber, string? password)
    {
        var card = Accounts.FirstOrDefault(a => a.SystemId == "1" && a.SwipeIdentifier == Digits(cardNumber));
        var s = Supporters.FirstOrDefault(x => x.Id == card?.SupporterId);
        return s != null && s.HasPassword(password) ? NewSession(s) : null;
    }

    Supporter? FindByHandle(string? handle) =>
        Blank(handle) ? null : Supporters.FirstOrDefault(s => Handle(s.Email) == Handle(handle) || Handle(s.Cellno) == Handle(handle));

    public (Supporter, string card) Signup(string? firstname, string? surname, string? dateOfBirth, string? email, string? cellno,
        string? cardNumber, string? password, string? registrationId, bool consentMarketing)
    {
        if (Blank(firstname) || Blank(password) || (Blank(email) && Blank(cellno)))
            throw Refuse("err_missing_fields", "A first name, a password and an e-mail address or cellphone number are needed.");
        if ((FindByHandle(email) ?? FindByHandle(cellno)) != null)
            throw Refuse("err_supporter_exists", "A supporter with this e-mail address or cellphone number exists.");
        var card = Blank(cardNumber) ? NewCardNumber() : Digits(cardNumber);
        if (Accounts.Any(a => a.SwipeIdentifier == card))
            throw Refuse("err_card_already_issued", "This card has already been issued.");

        var s = new Supporter { Id = NewId(), Firstname = firstname, Surname = surname, DateOfBirth = dateOfBirth, Email = email, Cellno = cellno, PreferencesSetAt = DateTime.UtcNow };
        s.SetPassword(password!);
        var marketing = consentMarketing ? "1" : "0";
        if (!Blank(email)) s.Channels.Add(new Channel { Type = "email_address", Label = "E-mail", Handle = email!, Marketing = marketing });
        if (!Blank(cellno)) s.Channels.Add(new Channel { Type = "cellno", Label = "SMS", Handle = cellno!, Marketing = marketing });
        if (!Blank(registrationId)) s.Devices.Add(registrationId!);
        Supporters.Add(s);
        AddAccount(s, card, "1");
        Notify(s, "welcome", $"Welcome to VelveRia, {firstname}! Your card number is {card}.");
        return (s, card);
    }

    string NewCardNumber()
    {
        string card;
        do card = CardPrefix + RandomNumberGenerator.GetInt32(100000).ToString("D5") + RandomNumberGenerator.GetInt32(100000).ToString("D5");
        while (Accounts.Any(a => a.SwipeIdentifier == card));
        return card;
    }

    public void UpdateProfile(Supporter s, string? firstname, string? surname, string? idNumber, string? passport, string? dateOfBirth, string? email, string? cellno)
    {
        if (Blank(firstname)) throw Refuse("err_missing_fields", "A first name is needed.");
        var other = FindByHandle(email) ?? FindByHandle(cellno);
        if (other != null && other != s) throw Refuse("err_supporter_exists", "Another supporter uses this e-mail address or cellphone number.");
        (s.Firstname, s.Surname, s.IdNumber, s.PassportNumber, s.DateOfBirth, s.Email, s.Cellno) = (firstname, surname, idNumber, passport, dateOfBirth, email, cellno);
        foreach (var c in s.Channels) c.Handle = (c.Type == "email_address" ? email : cellno) ?? "";
    }

    public void DeleteProfile(Supporter s)
    {
        Supporters.Remove(s);
        Accounts.RemoveAll(a => a.SupporterId == s.Id);
        Sessions.RemoveAll(t => t.Supporter == s);
        Notifications.RemoveAll(n => n.SupporterId == s.Id);
        foreach (var p in Data.Posts) p.Interactions.RemoveAll(i => i.SupporterId == s.Id && i.Type == "like");
    }

    /// <summary>Every criterion given must match; with none given nothing matches.</summary>
    public List<Supporter> Search(string? id, string? firstname, string? surname, string? tellno, string? email, string? cardNumber)
    {
        if (new[] { id, firstname, surname, tellno, email, cardNumber }.All(Blank)) return [];
        bool Same(string? a, string? b) => Blank(b) || string.Equals(a?.Trim(), b!.Trim(), StringComparison.OrdinalIgnoreCase);
        return Supporters.Where(s => Same(s.Id, id) && Same(s.Firstname, firstname) && Same(s.Surname, surname) && Same(s.Email, email)
            && (Blank(tellno) || Handle(s.Cellno) == Handle(tellno))
            && (Blank(cardNumber) || Accounts.Any(a => a.SupporterId == s.Id && a.SwipeIdentifier == Digits(cardNumber)))).ToList();
    }

    public string CreateOtp(string? to, string? channel, string? firstname)
    {
        if (Blank(to)) throw Refuse("err_missing_fields", "The code needs an e-mail address or cellphone number to go to.");
        var o = new Otp { Token = NewToken(), Code = RandomNumberGenerator.GetInt32(100000).ToString("D5"), To = to!, Expires = DateTime.UtcNow.AddMinutes(10) };
        Otps.Add(o);
        Send(to!, channel ?? "", $"Hi {firstname}, your VelveRia account verification code is {o.Code}.");
        return o.Token;
    }

    public Otp? FindOtp(string? code, string? token) =>
        Otps.FirstOrDefault(o => o.Token == token && o.Code == code && !o.Used && o.Expires > DateTime.UtcNow);

    /// <summary>The code must have gone to one of the supporter's own handles.</summary>
    public Session ResetPassword(string? supporterId, string? code, string? token, string? password)
    {
        var s = Supporters.FirstOrDefault(x => x.Id == supporterId) ?? throw new ApiError(404, "err_not_found", "No such supporter.");
        var o = FindOtp(code, token);
        var h = Handle(o?.To);
        if (o == null || h == "" || (h != Handle(s.Email) && h != Handle(s.Cellno)))
            throw new ApiError(401, "err_otp_invalid", "That is not the correct account verification code.");
        if (Blank(password)) throw Refuse("err_missing_fields", "A new password is needed.");
        o.Used = true;
        s.SetPassword(password!);
        Sessions.RemoveAll(t => t.Supporter == s);
        return NewSession(s);
    }

    /// <summary>Other sessions of the supporter end; the one that asked goes on.</summary>
    public void ChangePassword(Session session, string? password, string? confirm)
    {
        if (Blank(password) || password != confirm) throw Refuse("err_password_mismatch", "The password and its confirmation must match.");
        session.Supporter.SetPassword(password!);
        Sessions.RemoveAll(t => t.Supporter == session.Supporter && t != session);
        Notify(session.Supporter, "security", "Your password was changed.");
    }

    void Send(string to, string channel, string text)
    {
        Outbox.Add(new Message(to, channel, text, DateTime.UtcNow));
        log.LogInformation("Message to {To} by {Channel}: {Text}", to, channel, text);
    }

    public void Notify(Supporter s, string type, string text) =>
        Notifications.Add(new Notification { Id = NewId(), SupporterId = s.Id, Type = type, Text = text, Sent = DateTime.UtcNow });

    Account AddAccount(Supporter s, string card, string system)
    {
        var a = new Account { Id = NewId(), SupporterId = s.Id, SwipeIdentifier = card, SystemId = system, Description = system == "1" ? "VelveRia Card" : "Drarario Card", Created = DateTime.UtcNow };
        Accounts.Add(a);
        return a;
    }

    /// <summary>A VelveRia card is the supporter's at once; a store card waits 24 hours for the store to link it.</summary>
    public Account AddCard(Supporter s, string? swipeIdentifier)
    {
        var card = Digits(swipeIdentifier);
        var system = card.Length != 16 ? "" : card.StartsWith(CardPrefix) ? "1" : card.StartsWith(LinkedCardPrefix) ? "2" : "";
        if (system == "") throw Refuse("err_card_invalid", "That is not a card number we know.");
        if (Accounts.Any(a => a.SwipeIdentifier == card)) throw Refuse("err_card_already_issued", "This card has already been issued.");
        var account = AddAccount(s, card, system);
        Notify(s, "card", system == "1" ? $"Card {card} was added to your profile." : $"A request to link your Drarario card {card} has been sent.");
        return account;
    }

    public static string CardStatus(Account a) => a.SystemId == "2" && a.Created.AddHours(24) > DateTime.UtcNow ? "Pending" : "Active";

    public void RemoveCard(Supporter s, string? accountId, string? swipeIdentifier)
    {
        var a = Accounts.FirstOrDefault(x => x.SupporterId == s.Id && (x.Id == accountId || x.SwipeIdentifier == Digits(swipeIdentifier)))
            ?? throw new ApiError(404, "err_not_found", "No such card on this profile.");
        if (a.SystemId == "1" && Accounts.Count(x => x.SupporterId == s.Id && x.SystemId == "1") == 1)
            throw Refuse("err_last_card", "The last VelveRia card signs the supporter in and stays.");
        Accounts.Remove(a);
    }

    public Beneficiary FindBeneficiary(string? id) =>
        Data.Beneficiaries.FirstOrDefault(b => b.Id == id) ?? throw new ApiError(404, "err_not_found", "No such beneficiary.");

    public int SupporterCount(Beneficiary b) => b.Supporters + Supporters.Count(s => s.Beneficiaries.Contains(b.Id));

    public void Support(Supporter s, string? beneficiaryId)
    {
        var b = FindBeneficiary(beneficiaryId);
        if (s.Beneficiaries.Contains(b.Id)) return;
        if (s.Beneficiaries.Count >= 3) throw Refuse("err_beneficiary_limit", "A supporter supports up to 3 beneficiaries.");
        s.Beneficiaries.Add(b.Id);
        Notify(s, "beneficiary", $"Thank you for supporting {b.Name}.");
    }

    public void StopSupporting(Supporter s, string? beneficiaryId) => s.Beneficiaries.Remove(FindBeneficiary(beneficiaryId).Id);

    public void SaveChannels(Supporter s, IEnumerable<(string? type, string? consent, string? marketing)> channels)
    {
        foreach (var (type, consent, marketing) in channels)
            foreach (var c in s.Channels.Where(c => c.Type == type))
            {
                if (consent != null) c.Consent = consent;
                if (marketing != null) c.Marketing = marketing;
            }
        s.PreferencesSetAt = DateTime.UtcNow;
    }

    public Post FindPost(string id) => Data.Posts.FirstOrDefault(p => p.Id == id) ?? throw new ApiError(404, "err_not_found", "No such post.");

    public void Like(Supporter s, Post p)
    {
        if (!p.Interactions.Any(i => i.Type == "like" && i.SupporterId == s.Id))
            p.Interactions.Add(new Interaction { Id = NewId(), SupporterId = s.Id, Supporter = DisplayName(s), Type = "like", Created = DateTime.UtcNow });
    }

    public void Comment(Supporter s, Post p, string? text)
    {
        if (Blank(text)) throw Refuse("err_missing_fields", "A comment needs some text.");
        p.Interactions.Add(new Interaction { Id = NewId(), SupporterId = s.Id, Supporter = DisplayName(s), Type = "comment", Comment = text!.Trim(), Created = DateTime.UtcNow });
    }

    public static string DisplayName(Supporter s) => Blank(s.Surname) ? s.Firstname ?? "" : $"{s.Firstname} {s.Surname![0]}.";

    public List<Partner> SearchPartners(string? name, double? lat, double? lon, double? range) =>
        Data.Partners.Where(p => Blank(name) || p.Name.Contains(name!.Trim(), StringComparison.OrdinalIgnoreCase) || p.Keywords.Contains(name.Trim(), StringComparison.OrdinalIgnoreCase))
            .Where(p => range == null || lat == null || lon == null || Distance(p, lat.Value, lon.Value) <= range)
            .OrderBy(p => lat == null || lon == null ? 0 : Distance(p, lat.Value, lon.Value)).ThenBy(p => p.Name).ToList();

    /// <summary>Great-circle distance in kilometres.</summary>
    public static double Distance(Partner p, double lat, double lon)
    {
        double Rad(double d) => d * Math.PI / 180;
        var a = Math.Pow(Math.Sin(Rad(p.Latitude - lat) / 2), 2) + Math.Cos(Rad(lat)) * Math.Cos(Rad(p.Latitude)) * Math.Pow(Math.Sin(Rad(p.Longitude - lon) / 2), 2);
        return 6371 * 2 * Math.Asin(Math.Sqrt(a));
    }
}
