// Stand-in for BasicFrame.WebControls.BasicDatePicker, the date-picker server control that the school
// site's pages use (the library is not served). Only the members the site calls: a text box that shows
// the selected date in DateFormat (an HTML date field where the display type has no text format, and where
// the picker is read-only: the real one's calendar still fills that in, and the browser's is the calendar), reads
// the posted date back, raises SelectionChanged when it changes and posts back when AutoPostBack is set.
using System;
using System.Collections.Specialized;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace BasicFrame.WebControls
{
    public enum DatePickerDisplayType
    {
        TextBoxAndImage, TextBox, TextAndImage, TextWithImage, Text, Image, Button, Date, DateOnly,
        DateTextDropDowns, DropDownList, DropDownLists, MonthSelector, Both
    }

    [ValidationProperty("Text")]
    public class BasicDatePicker : WebControl, IPostBackDataHandler
    {
        static readonly object SelectionChangedKey = new object();

        public BasicDatePicker() : base(HtmlTextWriterTag.Input) { }

        public event EventHandler SelectionChanged
        {
            add { Events.AddHandler(SelectionChangedKey, value); }
            remove { Events.RemoveHandler(SelectionChangedKey, value); }
        }

        public string DateFormat
        {
            get { return (string)ViewState["DateFormat"] ?? "d"; }
            set { ViewState["DateFormat"] = value; }
        }

        public DatePickerDisplayType DisplayType
        {
            get { object o = ViewState["DisplayType"]; return o == null ? DatePickerDisplayType.TextBoxAndImage : (DatePickerDisplayType)o; }
            set { ViewState["DisplayType"] = value; }
        }

        public FirstDayOfWeek FirstDayOfWeek
        {
            get { object o = ViewState["FirstDayOfWeek"]; return o == null ? FirstDayOfWeek.Default : (FirstDayOfWeek)o; }
            set { ViewState["FirstDayOfWeek"] = value; }
        }

        public bool ReadOnly
        {
            get { object o = ViewState["ReadOnly"]; return o != null && (bool)o; }
            set { ViewState["ReadOnly"] = value; }
        }

        public bool AutoPostBack
        {
            get { object o = ViewState["AutoPostBack"]; return o != null && (bool)o; }
            set { ViewState["AutoPostBack"] = value; }
        }

        /// <summary>The selected date, or DateTime.MinValue when none is selected.</summary>
        public DateTime SelectedDate
        {
            get { object o = ViewState["SelectedDate"]; return o == null ? DateTime.MinValue : (DateTime)o; }
            set { ViewState["SelectedDate"] = value.Date; }
        }

        /// <summary>The selected date as a DateTime, or "" when none is selected; "" or Nothing clears it.</summary>
        public object SelectedValue
        {
            get { object o = ViewState["SelectedDate"]; return o == null ? "" : o; }
            set
            {
                if (value == null || value is DBNull || (value is string && ((string)value).Trim().Length == 0)) Clear();
                else SelectedDate = Convert.ToDateTime(value, CultureInfo.CurrentCulture);
            }
        }

        /// <summary>The selected date as the text box shows it (what validators check).</summary>
        public string Text
        {
            get
            {
                object o = ViewState["SelectedDate"];
                if (o == null) return "";
                return UsesDateField ? ((DateTime)o).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) : ((DateTime)o).ToString(DateFormat, CultureInfo.CurrentCulture);
            }
        }

        public void Clear()
        {
            ViewState.Remove("SelectedDate");
        }

        // The display types that name no text box, and read-only pickers, get the browser's own date field.
        bool UsesDateField
        {
            get
            {
                if (ReadOnly) return true;
                switch (DisplayType)
                {
                    case DatePickerDisplayType.Date:
                    case DatePickerDisplayType.DateOnly:
                    case DatePickerDisplayType.DateTextDropDowns:
                    case DatePickerDisplayType.DropDownList:
                    case DatePickerDisplayType.DropDownLists:
                    case DatePickerDisplayType.MonthSelector:
                        return true;
                    default:
                        return false;
                }
            }
        }

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            if (Page != null && Enabled && !ReadOnly) Page.RegisterRequiresPostBack(this);
        }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            writer.AddAttribute(HtmlTextWriterAttribute.Type, UsesDateField ? "date" : "text");
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID);
            writer.AddAttribute(HtmlTextWriterAttribute.Value, Text);
            if (AutoPostBack && Page != null)
                writer.AddAttribute(HtmlTextWriterAttribute.Onchange, Page.ClientScript.GetPostBackEventReference(this, ""));
            base.AddAttributesToRender(writer);
        }

        public bool LoadPostData(string postDataKey, NameValueCollection postCollection)
        {
            string posted = postCollection[postDataKey];
            if (posted == null) return false;
            object before = ViewState["SelectedDate"];
            DateTime date;
            posted = posted.Trim();
            if (posted.Length == 0) Clear();
            else if (DateTime.TryParseExact(posted, new[] { "yyyy-MM-dd", DateFormat }, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, out date)
                     || DateTime.TryParse(posted, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, out date))
                SelectedDate = date.Date;
            else return false;
            return !Equals(before, ViewState["SelectedDate"]);
        }

        public void RaisePostDataChangedEvent()
        {
            OnSelectionChanged(EventArgs.Empty);
        }

        protected virtual void OnSelectionChanged(EventArgs e)
        {
            EventHandler handler = (EventHandler)Events[SelectionChangedKey];
            if (handler != null) handler(this, e);
        }
    }
}
