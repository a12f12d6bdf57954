/*
 * Shrinks an uploaded image to a BMP thumbnail and stores its bytes, together with the upload's
 * content type, in the Logo and ContentType columns of the School table through ADO.NET.
 */
using System.Data.SqlClient;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Web.UI.WebControls;
using VelveRia.Classes.Utilities;

namespace VelveRia.Classes.Utilities.Services
{
	public class LogoUtil
	{
		private string connectionString = "";

		public LogoUtil()
		{
			// The connection string is read once, here, and reused by every later call on this
			// instance.
			ConnString myConn = new ConnString();
			this.connectionString = myConn.ConnectString;
		}

		public bool LoadSchoolLogo(FileUpload upLoadimg)
		{
			byte[] picData = Thumbnail(upLoadimg);
			SqlConnection myConnection = new SqlConnection(connectionString);

			// Updates only the School row picked out by the literal in the WHERE clause; the
			// values are sent as parameters.
			SqlCommand myCommand = new SqlCommand("Update [velveRia].[School]  Set [Logo] = @Logo, ContentType = @ContentType " +
				" Where [SchoolID] = 'SCH01'", myConnection);
			myCommand.Parameters.AddWithValue("@Logo", picData);
			myCommand.Parameters.AddWithValue("@ContentType", upLoadimg.PostedFile.ContentType);

			try
			{
				myConnection.Open();
				// Reports success only if at least one row changed; any exception, including a
				// failure to open the connection, returns false, and the finally block closes the
				// connection either way.
				return myCommand.ExecuteNonQuery() > 0;
			}
			catch
			{
				return false;
			}
			finally
			{
				myConnection.Close();
			}
		}

		public byte[] Thumbnail(FileUpload upLoadimg)
		{
			Bitmap fullsizeImage = new Bitmap(upLoadimg.FileContent);
			MemoryStream myResult = new MemoryStream();

			int MaxHeight = 128;
			int MaxWidth = 103;

			// The Bitmap(Image, width, height) constructor stretches the image to exactly 103 by
			// 128 pixels whatever its shape, so a 400 by 300 upload is squeezed to that size, then
			// saved as BMP bytes.
			new Bitmap(fullsizeImage, MaxWidth, MaxHeight).Save(myResult, ImageFormat.Bmp);
			return myResult.ToArray();
		}

		/// <summary>
		/// Callers pass height before width here, the reverse of the Bitmap constructor's order;
		/// the image is stretched to that exact size and returned as BMP.
		/// </summary>
		public byte[] Thumbnail(FileUpload upLoadimg, int height, int width)
		{
			Bitmap fullsizeImage = new Bitmap(upLoadimg.FileContent);
			MemoryStream myResult = new MemoryStream();

			new Bitmap(fullsizeImage, width, height).Save(myResult, ImageFormat.Bmp);
			return myResult.ToArray();
		}

	}
}
