// Stands in for the supporter-card app's REST API service: the 32 endpoints that the app's data sources call
// (Data/*.cs, Services/IdentityService.cs), at the paths RESTClient builds, with the JSON its DTOs read and write.
// Bearer tokens as the app sends them (401 when unknown or expired), the X-Api-Key header the app sends (setting
// ApiKey), repeated slashes merged as the service's front server does. /standin/outbox is this stand-in's own:
// it shows the e-mails and text messages (one-time codes) that the real service would have sent.
// Start: dotnet SupportersApi.dll [--urls http://127.0.0.1:8083] [--ApiKey KEY]
using System.Globalization;
using System.Text.RegularExpressions;
using SupportersApi;

var builder = WebApplication.CreateBuilder(args);
if (string.IsNullOrEmpty(builder.Configuration["urls"])) builder.WebHost.UseUrls("http://127.0.0.1:8083");
builder.Services.ConfigureHttpJsonOptions(o => o.SerializerOptions.PropertyNamingPolicy = null);
var app = builder.Build();
var store = Store.Load(Path.Combine(AppContext.BaseDirectory, "seed.json"), app.Logger);
var apiKey = app.Configuration["ApiKey"] ?? "YOUR_API_KEY";
var gate = new SemaphoreSlim(1);

app.Use(async (context, next) =>
{
    context.Request.Path = new PathString(Regex.Replace(context.Request.Path.Value ?? "/", "/{2,}", "/"));
    if (!context.Request.Path.StartsWithSegments("/standin") && context.Request.Headers["X-Api-Key"] != apiKey)
    {
        context.Response.StatusCode = 403;
        return;
    }
    await gate.WaitAsync();
    try { await next(); }
    catch (ApiError e)
    {
        context.Response.StatusCode = e.Status;
        await context.Response.WriteAsJsonAsync(new { errors = new[] { new { code = e.Code, msg = e.Message } } });
    }
    finally { gate.Release(); }
});
app.UseRouting();

string Date(DateTime d) => d.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
Session? Caller(HttpContext c)
{
    var header = c.Request.Headers.Authorization.ToString();
    return header.StartsWith("Bearer ") ? store.FindSession(header["Bearer ".Length..].Trim()) : null;
}
IResult Auth(HttpContext c, Func<Session, object> answer) => Caller(c) is { } session ? Results.Ok(answer(session)) : Results.Unauthorized();
int Page(string? value) => Math.Max(0, int.TryParse(value, out var n) ? n : 0);
int Count(string? value) => int.TryParse(value, out var n) && n > 0 ? n : 20;
double? Number(string? value) => double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, out var n) ? n : null;

object TokenJson(Session t) => new { uid = t.Supporter.Id, token = t.Token, expires = Date(t.Expires) };

object ProfileJson(Supporter s) => new { supporter_id = s.Id, self = "/supporters/supporter/id/" + s.Id, properties = ProfileProperties(s) };
object ProfileProperties(Supporter s) => new
{
    supporter_id = s.Id, distribution_id = (string?)null, title = (string?)null, initials = s.Firstname?[..1],
    firstname = s.Firstname, surname = s.Surname, id_number = s.IdNumber, passport_number = s.PassportNumber,
    date_of_birth = s.DateOfBirth, gender = (string?)null, language = "en", salutation = (string?)null,
    email_address = s.Email, cellno = s.Cellno, tellno1 = (string?)null, tellno2 = (string?)null,
    address_line1 = (string?)null, address_line2 = (string?)null, address_line3 = (string?)null, address_line4 = (string?)null,
    postcode = (string?)null, status = s.Status, greeting = s.Firstname
};

object BeneficiaryJson(Beneficiary b) => new
{
    self = "/beneficiaries/beneficiary/id/" + b.Id,
    beneficiary_id = b.Id,
    properties = new
    {
        beneficiary_id = b.Id, name = b.Name, co_id = (string?)null, co = (string?)null, beneficiary_type_id = b.TypeId,
        beneficiary_type = b.Type, region_id = b.RegionId, region = b.Region, tellno = b.Tellno, cellno = (string?)null,
        faxno = (string?)null, email_address = b.Email, website_url = b.Website, card_cost = "0", bee_percentage = (string?)null,
        external_ref = (string?)null, ofin_external_ref = (string?)null, vat_number = (string?)null, keywords = b.Keywords,
        number_of_learners = b.Learners, doe_quintile = (string?)null, status = "Active", is_featured = b.Featured ? "1" : "0",
        description = b.Description, address_line1 = b.Address1, address_line2 = b.Address2, address_line3 = b.Region,
        address_line4 = (string?)null, postcode = b.Postcode, supporters = store.SupporterCount(b).ToString(),
        raised_last_month = b.RaisedLastMonth
    }
};

object SupporterBeneficiariesJson(Supporter s) => new
{
    supporter_id = s.Id,
    self = "/supporters/supporter/id/" + s.Id,
    properties = ProfileProperties(s),
    beneficiaries = s.Beneficiaries.Select(id => BeneficiaryJson(store.FindBeneficiary(id)))
};

// One shape for a timeline entry and for a post's profile (BeneficiaryPostItem reads a part of it).
object PostJson(Post p, Supporter s)
{
    var b = store.FindBeneficiary(p.BeneficiaryId);
    return new
    {
        beneficiary_post_id = p.Id, beneficiary_id = b.Id, title = p.Title, description = p.Description, image_id = p.Id,
        comment_moderation = "0", published_status = "1", reported_status = "0", created_supporter_id = (string?)null,
        published = Date(p.Published), _created = Date(p.Published), _updated = Date(p.Published), _deleted = "0",
        created_supporter = b.Name, beneficiary = b.Name, beneficiary_post_type = p.Type, location = p.Location,
        location_latitude = (string?)null, location_longitude = (string?)null, event_date = p.EventDate,
        likes = p.Interactions.Count(i => i.Type == "like"), shares = p.Shares, comments = p.Interactions.Count(i => i.Type == "comment"),
        reported = "0", link = (string?)null, thumbnail = (string?)null, hero = (string?)null, category = b.Type,
        is_liked = p.Interactions.Any(i => i.Type == "like" && i.SupporterId == s.Id)
    };
}

object NewsJson(NewsArticle n) => new
{
    beneficiary_post_id = (string?)null, title = n.Title, description = n.Description, published = Date(n.Published),
    likes = 0, shares = 0, comments = 0, link = n.Link, thumbnail = n.Thumbnail, hero = n.Hero, category = n.Category, is_liked = false
};

object AccountJson(Account a, Supporter s)
{
    var swipes = store.Data.Transactions.Where(t => t.CardNumber == a.SwipeIdentifier).Select(t => t.Date).ToList();
    return new
    {
        account_id = a.Id,
        self = "/supporters/account/id/" + a.Id,
        properties = new
        {
            account_id = a.Id, swipe_identifier = a.SwipeIdentifier, swipe_identifier_type = "card_number", description = a.Description,
            system_id = a.SystemId, card_holder_name = $"{s.Firstname} {s.Surname}".Trim(),
            first_transaction_date = swipes.Count > 0 ? Date(swipes.Min()) : null, last_transaction_date = swipes.Count > 0 ? Date(swipes.Max()) : null,
            status = Store.CardStatus(a), orderable = "0"
        },
        image = (string?)null,
        errors = Array.Empty<object>()
    };
}

object ChannelsJson(Supporter s) => new
{
    channels = s.Channels.Select(c => new
    {
        supporter_id = s.Id, type = c.Type, label = c.Label, consent = c.Consent, handle = c.Handle,
        mandatory = c.Mandatory, contractual = c.Contractual, marketing = c.Marketing
    })
};

// Sign-in, sessions, one-time codes
app.MapPost("/supporters/auth/login", (LoginRequest r) =>
    store.Login(r.card_number, r.password) is { } t ? Results.Ok(TokenJson(t)) : Results.Unauthorized());
app.MapGet("/tokens/token/validate/{token}", (string token) =>
    store.FindSession(token) is { } t ? Results.Ok(TokenJson(t)) : Results.Unauthorized());
app.MapPost("/tokens/otp", (OtpRequest r) => Results.Ok(new { token = store.CreateOtp(r.to, r.channel, r.firstname) }));
app.MapPost("/tokens/otp/validate", (OtpValidateRequest r) =>
    store.FindOtp(r.otp, r.token) != null ? Results.Ok(new { }) : Results.BadRequest(new { errors = new[] { new { code = "err_otp_invalid", msg = "That is not the correct account verification code." } } }));
app.MapPost("/supporters/auth/password", (HttpContext c, PasswordRequest r) => Auth(c, t => { store.ChangePassword(t, r.password, r.confirm); return TokenJson(t); }));
app.MapPost("/v2/supporters/password-reset", (PasswordResetRequest r) =>
    Results.Ok(TokenJson(store.ResetPassword(r.supporter_id, r.otp, r.token, r.password))));
app.MapPost("/app/device/register", (HttpContext c, DeviceRequest r) => Auth(c, t =>
{
    t.Supporter.Devices.Remove(r.old_registration_id ?? "");
    if (!Store.Blank(r.registration_id) && !t.Supporter.Devices.Contains(r.registration_id!)) t.Supporter.Devices.Add(r.registration_id!);
    return new { registration = new { fcm_registration_id = r.registration_id } };
}));

// Supporters
app.MapPost("/v2/supporters/supporter/save", (SignupRequest r) =>
{
    var (s, card) = store.Signup(r.firstname, r.surname, r.date_of_birth, r.email_address, r.cellno, r.card_number, r.password, r.registration_id, r.consent_marketing_ms);
    return Results.Ok(new { supporter = ProfileJson(s), card = new { card_number = card }, token = TokenJson(store.NewSession(s)), errors = Array.Empty<object>() });
});
app.MapGet("/supporters/supporter", (HttpContext c) => Auth(c, t => ProfileJson(t.Supporter)));
app.MapPost("/supporters/supporter/save", (HttpContext c, ProfileRequest r) => Auth(c, t =>
{
    store.UpdateProfile(t.Supporter, r.firstname, r.surname, r.id_number, r.passport_number, r.date_of_birth, r.email_address, r.cellno);
    return ProfileJson(t.Supporter);
}));
app.MapGet("/supporters/supporter/delete_profile", (HttpContext c) => Auth(c, t => { store.DeleteProfile(t.Supporter); return new { }; }));
app.MapPost("/v2/supporters/search", (SearchRequest r) =>
    Results.Ok(store.Search(r.supporter_id, r.firstname, r.surname, r.tellno, r.email_address, r.card_number).Select(ProfileProperties)));

// Channels (contact consents)
app.MapGet("/supporters/channel", (HttpContext c) => Auth(c, t => ChannelsJson(t.Supporter)));
app.MapPost("/supporters/channel/save", (HttpContext c, ChannelListRequest r) => Auth(c, t =>
{
    store.SaveChannels(t.Supporter, (r.channels ?? []).Select(x => (x.type, x.consent, x.marketing)));
    return ChannelsJson(t.Supporter);
}));
app.MapGet("/supporters/channel/check", (HttpContext c) => Auth(c, t => new { check = t.Supporter.PreferencesSetAt > DateTime.UtcNow.AddYears(-1) }));

// Beneficiaries
app.MapGet("/supporters/beneficiary", (HttpContext c) => Auth(c, t => new
{
    beneficiaries = t.Supporter.Beneficiaries.Select(store.FindBeneficiary).Select(b => new
    {
        self = "/beneficiaries/beneficiary/id/" + b.Id, beneficiary_id = b.Id,
        properties = new { beneficiary_id = b.Id, name = b.Name, ratio = (100.0 / t.Supporter.Beneficiaries.Count).ToString("0.##", CultureInfo.InvariantCulture), beneficiary_type_id = b.TypeId, beneficiary_type = b.Type }
    })
}));
app.MapGet("/supporters/beneficiary/suggested", (HttpContext c) => Auth(c, t =>
{
    var suggested = store.Data.Beneficiaries.Where(b => !t.Supporter.Beneficiaries.Contains(b.Id)).OrderByDescending(b => b.Featured).ToList();
    return new { page = "0", count = suggested.Count.ToString(), suggested = suggested.Select(BeneficiaryJson) };
}));
app.MapPost("/supporters/beneficiary/add", (HttpContext c, BeneficiaryRequest r) => Auth(c, t => { store.Support(t.Supporter, r.beneficiary_id); return SupporterBeneficiariesJson(t.Supporter); }));
app.MapPost("/supporters/beneficiary/remove", (HttpContext c, BeneficiaryRequest r) => Auth(c, t => { store.StopSupporting(t.Supporter, r.beneficiary_id); return SupporterBeneficiariesJson(t.Supporter); }));
app.MapPost("/beneficiaries/beneficiary/search", (HttpContext c, BeneficiarySearchRequest r) => Auth(c, t =>
{
    bool Has(string field, string? part) => Store.Blank(part) || field.Contains(part!.Trim(), StringComparison.OrdinalIgnoreCase);
    var page = Page(r.page);
    var count = Count(r.count);
    var found = store.Data.Beneficiaries.Where(b => (Has(b.Name, r.name) || Has(b.Keywords, r.name))
        && (Store.Blank(r.filter?.category) || r.filter!.category == b.TypeId || Has(b.Type, r.filter.category))
        && (Store.Blank(r.filter?.province) || r.filter!.province == b.RegionId || Has(b.Region, r.filter.province))).OrderBy(b => b.Name);
    return new { page = page.ToString(), count = count.ToString(), beneficiaries = found.Skip(page * count).Take(count).Select(BeneficiaryJson) };
}));
app.MapGet("/beneficiaries/beneficiary/id/{id}", (HttpContext c, string id) => Auth(c, t => BeneficiaryJson(store.FindBeneficiary(id))));

// Posts, likes, comments, timeline
app.MapGet("/beneficiary-post/profile/id/{id}", (HttpContext c, string id) => Auth(c, t => PostJson(store.FindPost(id), t.Supporter)));
app.MapGet("/beneficiary-post/comments/id/{id}", (HttpContext c, string id) => Auth(c, t =>
{
    var p = store.FindPost(id);
    return new
    {
        comments = p.Interactions.Where(i => i.Type == "comment").OrderBy(i => i.Created).Select(i => new
        {
            beneficiary_post_interaction_id = i.Id, beneficiary_post_id = p.Id, supporter_id = i.SupporterId, interaction_type = i.Type,
            comment = i.Comment, beneficiary_post_interaction_parent_id = (string?)null, reported_status = "0", deleted = "0",
            _created = Date(i.Created), _updated_date = Date(i.Created), title = p.Title, supporter = i.Supporter
        })
    };
}));
app.MapPost("/beneficiary-post/likes/save/{id}", (HttpContext c, string id) => Auth(c, t => { store.Like(t.Supporter, store.FindPost(id)); return new { success = "true" }; }));
app.MapPost("/beneficiary-post/comments/save/{id}", (HttpContext c, string id, CommentRequest r) => Auth(c, t => { store.Comment(t.Supporter, store.FindPost(id), r.comment); return new { success = "true" }; }));
app.MapGet("/supporters/timeline", (HttpContext c) => Auth(c, t =>
{
    var entries = store.Data.Posts.Where(p => t.Supporter.Beneficiaries.Contains(p.BeneficiaryId)).Select(p => (p.Published, json: PostJson(p, t.Supporter)))
        .Concat(store.Data.News.Select(n => (n.Published, json: NewsJson(n)))).OrderByDescending(e => e.Published).Select(e => e.json).ToList();
    return new { page = 0, count = entries.Count, articles = entries };
}));

// Cards (accounts) and transactions
app.MapGet("/supporters/account", (HttpContext c) => Auth(c, t => store.Accounts.Where(a => a.SupporterId == t.Supporter.Id).Select(a => AccountJson(a, t.Supporter)).ToList()));
app.MapPost("/supporters/account", (HttpContext c, AccountRequest r) => Auth(c, t => AccountJson(store.AddCard(t.Supporter, r.swipe_identifier), t.Supporter)));
app.MapPost("/supporters/account/remove", (HttpContext c, AccountRequest r) => Auth(c, t => { store.RemoveCard(t.Supporter, r.account_id, r.swipe_identifier); return new { }; }));
app.MapPost("/supporters/transaction", (HttpContext c, PageRequest r) => Auth(c, t =>
{
    var cards = store.Accounts.Where(a => a.SupporterId == t.Supporter.Id).Select(a => a.SwipeIdentifier).ToHashSet();
    var count = r.count > 0 ? r.count : 20;
    var transactions = store.Data.Transactions.Where(x => cards.Contains(x.CardNumber)).OrderByDescending(x => x.Date).Skip(Math.Max(0, r.page) * count).Take(count);
    return new
    {
        page = r.page.ToString(), count = count.ToString(),
        transactions = transactions.Select(x => new
        {
            transaction_id = x.Id, self = "/supporters/transaction/id/" + x.Id,
            properties = new
            {
                transaction_batch_id = (string?)null, partner_id = x.PartnerId, partner = store.Data.Partners.FirstOrDefault(p => p.Id == x.PartnerId)?.Name ?? "",
                transaction_date = Date(x.Date), card_number = x.CardNumber, amount = x.Amount, status = "Processed", transaction_id = x.Id
            }
        })
    };
}));

// Notifications and partners
app.MapGet("/supporters/notification", (HttpContext c) => Auth(c, t => new
{
    timestamp = Date(DateTime.UtcNow),
    notifications = store.Notifications.Where(n => n.SupporterId == t.Supporter.Id).OrderByDescending(n => n.Sent).Select(n => new
    {
        notification_id = n.Id, self = "/supporters/notification/id/" + n.Id,
        properties = new { notification_id = n.Id, notification_type = n.Type, text = n.Text, status = n.Status, sent = Date(n.Sent), updated = Date(n.Sent) }
    })
}));
app.MapPost("/partners/partner/search", (HttpContext c, PartnerSearchRequest r) => Auth(c, t =>
{
    var at = Store.Blank(r.coordinates?.lat) ? r.location : r.coordinates;
    double? lat = Number(at?.lat), lon = Number(at?.lon);
    var count = r.count > 0 ? r.count : 20;
    var found = store.SearchPartners(r.name, lat, lon, Number(at?.range)).Skip(Math.Max(0, r.page) * count).Take(count);
    return new
    {
        r.page, count,
        partners = found.Select(p => new
        {
            partner_id = p.Id, self = "/partners/partner/id/" + p.Id,
            properties = new
            {
                partner_id = p.Id, region_id = (string?)null, region = p.Region, co_id = (string?)null, co = (string?)null, partner_group_id = (string?)null,
                name = p.Name, tellno = p.Tellno, cellno = (string?)null, faxno = (string?)null, email_address = (string?)null, website_url = p.Website,
                route_name = (string?)null, national_partner = p.National ? "1" : "0", address = p.Address, tag_ids = (string?)null,
                transaction_source = (string?)null, rank = (string?)null, external_ref = (string?)null, ofin_external_ref = (string?)null,
                vat_number = (string?)null, keywords = p.Keywords, latitude = p.Latitude.ToString(CultureInfo.InvariantCulture),
                longitude = p.Longitude.ToString(CultureInfo.InvariantCulture), status = "Active",
                distance = lat == null || lon == null ? null : Store.Distance(p, lat.Value, lon.Value).ToString("0.0", CultureInfo.InvariantCulture),
                distance_reference = lat == null || lon == null ? null : "km"
            }
        })
    };
}));

// This stand-in's own: the messages the real service would have sent by e-mail or SMS, newest last.
app.MapGet("/standin/outbox", (string? to) => Results.Ok(store.Outbox.Where(m => to == null || m.to == to)));

app.Run();

record LoginRequest(string? card_number, string? password);
record OtpRequest(string? to, string? channel, string? firstname);
record OtpValidateRequest(string? otp, string? token);
record PasswordRequest(string? password, string? confirm);
record PasswordResetRequest(string? supporter_id, string? otp, string? token, string? password);
record DeviceRequest(string? registration_id, string? old_registration_id, string? device, string? supporter_id);
record ProfileRequest(string? firstname, string? surname, string? id_number, string? passport_number, string? date_of_birth, string? email_address, string? cellno);
record SignupRequest(string? firstname, string? surname, string? id_number, string? passport_number, string? date_of_birth, string? email_address,
    string? cellno, string? card_number, string? password, string? registration_id, string? device, bool consent_marketing_ms, bool consent_marketing_ww);
record SearchRequest(string? supporter_id, string? firstname, string? surname, string? tellno, string? email_address, string? card_number);
record ChannelRequest(string? type, string? consent, string? marketing);
record ChannelListRequest(List<ChannelRequest>? channels);
record BeneficiaryRequest(string? beneficiary_id);
record CategoryFilter(string? category, string? province);
record BeneficiarySearchRequest(string? name, string? page, string? count, CategoryFilter? filter);
record CommentRequest(string? comment);
record AccountRequest(string? account_id, string? swipe_identifier);
record PageRequest(int page, int count);
record Position(string? lat, string? lon, string? range);
record PartnerSearchRequest(string? name, Position? location, Position? coordinates, int page, int count);
