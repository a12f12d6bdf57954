/*
 * Shows one beneficiary post and its comments, and lets the user add a comment. Shell navigation
 * fills id from the query string. ExecuteRefreshPageCommand loads the post through
 * BeneficiaryPostDataSource, which also sets Title, then replaces Comments with the fetched list.
 * SendCommentCommand sends the Comment text for the same id and, on a true result, clears the
 * input and reloads the page. id must be set before a refresh or a send, since both pass it to the
 * data source.
 */
using System;
using System.Threading.Tasks;
using System.Collections.ObjectModel;
using Xamarin.Forms;
using VelveRia.ViewModels;
using VelveRia.Data;
using Xamarin.CommunityToolkit.Helpers;
using Plugin.FirebasePushNotification;

namespace VelveRia.Views
{
    /// <summary>
    /// The query parameter named id is copied into the id property when the page is reached through
    /// Shell navigation.
    /// </summary>
    [QueryProperty(nameof(id), nameof(id))]
    public class BeneficiaryPostCommentPageViewModel : BaseViewModel
    {
        string _comment;
        string _id;
        string _title;
        ObservableCollection<BeneficiaryPostComment> _comments;
        BeneficiaryPostItem _post;

        public Command SendCommentCommand { get; }
        public string Comment { get => _comment; set => SetProperty(ref _comment, value); }

        public BeneficiaryPostCommentPageViewModel()
        {
            Comments = new ObservableCollection<BeneficiaryPostComment>();
            SendCommentCommand = new Command(() => ExecuteSendCommentCommand());
        }

        public string id { get => _id; set => SetProperty(ref _id, value); }

        public string Title { get => _title; set => SetProperty(ref _title, value); }

        public ObservableCollection<BeneficiaryPostComment> Comments
        {
            get => _comments;
            set => SetProperty(ref _comments, value);
        }

        public BeneficiaryPostItem Post
        {
            get => _post;
            set
            {
                SetProperty(ref _post, value);
                // Setting Post also updates Title, so the page header follows whichever post was
                // loaded last.
                Title = _post.title;
            }
        }

        public async Task ExecuteRefreshPageCommand()
        {
            // The clear runs on the main thread because the view observes Comments.
            await Device.InvokeOnMainThreadAsync(() => Comments.Clear());

            IsBusy = true;
            var ds = new BeneficiaryPostDataSource();
            ds.GetItemAsync(id).ContinueWith(task =>
            {
                Post = task.Result;
            });
            Post = await ds.GetItemAsync(id);
            try
            {
                var p = await ds.GetCommentsByIdAsync(id);
                var comms = new ObservableCollection<BeneficiaryPostComment>();
                foreach (var item in p.comments)
                {
                    comms.Add(item);
                }
                // The whole collection is replaced rather than filled item by item, so the view
                // gets one change notification. IsBusy is cleared once the comments request
                // ends.
                Comments = comms;
            }
            finally
            {
                IsBusy = false;
            }
        }

        public void ExecuteSendCommentCommand()
        {
            // A null or empty comment sends nothing.
            if (!string.IsNullOrEmpty(Comment))
            {
                var ds = new BeneficiaryPostDataSource();

                ds.Comment(id,Comment).ContinueWith(task =>
                {
                    // Only a true result clears the input and reloads the comments; a false result
                    // keeps the typed text in Comment.
                    if(task.Result)
                    {
                        Comment = string.Empty;
                        ExecuteRefreshPageCommand();
                    }
                });
            }
        }
    }
}
