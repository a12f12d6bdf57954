/*
 * Maps one student record to a plain object and back, and runs the stored procedures for select,
 * insert, update, delete and search through the Enterprise Library Database class. Reads fill a
 * DataSet from a procedure, and MapFrom turns each row into an object, with DBNull becoming null.
 * Inserts, deletes and the static updates pass argument values straight to a procedure. The
 * instance update first writes the object into a one-row DataSet with MapTo and lets a data
 * adapter bind its columns to parameters. Each operation creates its own Database from the default
 * configuration and can optionally run inside a caller's DbTransaction.
 */
using System;
using System.Data;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// An object representation of the 'pupil.Students' table.
	/// </summary>
	/// <revision>
	///		<number>1</number>
	///		<date>12/8/2016 7:00:01 PM</date>
	///		<by>SYSTEM</by>
	///		<comments>Auto-Generated Class</comments>
	/// </revision>

	[Serializable()]
	[DataObject()]
	public class Students
	{
		#region Fields

		/// <summary>
		/// Together with _schoolID this is the pair of values passed to Get, Delete and the select
		/// and delete procedures, so both must be set before an object is read back or deleted by
		/// key.
		/// </summary>
		private string _studentID;
		/// <summary>
		/// Second half of the key pair; Get and Delete always send it after the student value, in
		/// that order.
		/// </summary>
		private string _schoolID;
		private string _surname;
		private string _firstName;
		private string _otherName;
		private string _gender;
		/// <summary>
		/// Nullable so that a DBNull in the DOB column can round-trip: MapFrom stores null for
		/// DBNull and MapTo writes DBNull back when HasValue is false.
		/// </summary>
		private DateTime? _dob;
		private string _pob;
		private string _postAddress;
		private string _email;
		private string _phoneNo;
		private string _passportNo;
		private string _nationalIDCardNo;
		private string _religion;
		private string _denomination;
		private string _maritalStatus;
		/// <summary>
		/// Same nullable round-trip as _dob, against the DOA column.
		/// </summary>
		private DateTime? _doa;
		private string _accountNo;
		private string _healthStatus;
		private string _dormID;
		private string _houseID;
		private string _programID;
		private string _countryID;
		private string _languageID;
		private string _cityID;
		private double? _placementTest;
		private string _notes;
		private string _prevSch;
		private string _prevClass;
		private string _firstTermID;
		private string _firstClassID;
		private string _scholarshipID;
		/// <summary>
		/// Raw bytes read by a direct cast in MapFrom rather than a Convert call, so the column
		/// must come back as a byte array.
		/// </summary>
		private byte[] _image;
		private string _contentType;
		/// <summary>
		/// Three states: true, false, or null when the column holds DBNull.
		/// </summary>
		private bool? _graduated;
		private DateTime? _gradDate;
		/// <summary>
		/// Only the setter and MapFrom assign this; no method in this class fills it with the
		/// current time, so an insert sends whatever the caller set, including null.
		/// </summary>
		private DateTime? _createDate;
		private string _disabilities;
		private string _bloodGroup;
		private string _specialNeed;
		#endregion

		#region Properties

		/// <Summary>
		///		<usage></usage>
		///		<alias>StudentID</alias>
		///		<expression><![CDATA[[StudentID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string StudentID
		{
			// Returns the stored reference unchanged; there is no validation on either accessor.
			get
			{
				return _studentID;
			}
			// Accepts null, which MapTo later writes as DBNull and the procedures receive as a
			// missing value.
			set
			{
				_studentID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>SchoolID</alias>
		///		<expression><![CDATA[[SchoolID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string SchoolID
		{
			get
			{
				return _schoolID;
			}
			set
			{
				_schoolID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Surname</alias>
		///		<expression><![CDATA[[Surname]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string Surname
		{
			get
			{
				return _surname;
			}
			set
			{
				_surname = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>FirstName</alias>
		///		<expression><![CDATA[[FirstName]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string FirstName
		{
			get
			{
				return _firstName;
			}
			set
			{
				_firstName = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>OtherName</alias>
		///		<expression><![CDATA[[OtherName]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string OtherName
		{
			get
			{
				return _otherName;
			}
			set
			{
				_otherName = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Gender</alias>
		///		<expression><![CDATA[[Gender]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string Gender
		{
			get
			{
				return _gender;
			}
			set
			{
				_gender = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>DOB</alias>
		///		<expression><![CDATA[[DOB]]></expression>
		///		<nullable>True</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public DateTime? Dob
		{
			// Returns null when the row had DBNull; callers must check HasValue before reading
			// Value.
			get
			{
				return _dob;
			}
			// Setting null here makes MapTo write DBNull to the DOB column on the next instance
			// update.
			set
			{
				_dob = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>POB</alias>
		///		<expression><![CDATA[[POB]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string Pob
		{
			// The property is named Pob but the DataRow column and the parameter SourceColumn use
			// the upper-case name POB; the mapping methods bridge the two.
			get
			{
				return _pob;
			}
			set
			{
				_pob = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>PostAddress</alias>
		///		<expression><![CDATA[[PostAddress]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string PostAddress
		{
			get
			{
				return _postAddress;
			}
			set
			{
				_postAddress = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Email</alias>
		///		<expression><![CDATA[[Email]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string Email
		{
			get
			{
				return _email;
			}
			set
			{
				_email = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>PhoneNo</alias>
		///		<expression><![CDATA[[PhoneNo]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string PhoneNo
		{
			get
			{
				return _phoneNo;
			}
			set
			{
				_phoneNo = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>PassportNo</alias>
		///		<expression><![CDATA[[PassportNo]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string PassportNo
		{
			get
			{
				return _passportNo;
			}
			set
			{
				_passportNo = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>NationalIDCardNo</alias>
		///		<expression><![CDATA[[NationalIDCardNo]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string NationalIDCardNo
		{
			get
			{
				return _nationalIDCardNo;
			}
			set
			{
				_nationalIDCardNo = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Religion</alias>
		///		<expression><![CDATA[[Religion]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string Religion
		{
			get
			{
				return _religion;
			}
			set
			{
				_religion = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Denomination</alias>
		///		<expression><![CDATA[[Denomination]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string Denomination
		{
			get
			{
				return _denomination;
			}
			set
			{
				_denomination = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>MaritalStatus</alias>
		///		<expression><![CDATA[[MaritalStatus]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string MaritalStatus
		{
			get
			{
				return _maritalStatus;
			}
			set
			{
				_maritalStatus = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>DOA</alias>
		///		<expression><![CDATA[[DOA]]></expression>
		///		<nullable>True</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public DateTime? Doa
		{
			// The property is Doa while the DataRow column is DOA; MapTo, MapFrom and the
			// SourceColumn bindings all use the upper-case column name.
			get
			{
				return _doa;
			}
			set
			{
				_doa = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>AccountNo</alias>
		///		<expression><![CDATA[[AccountNo]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string AccountNo
		{
			get
			{
				return _accountNo;
			}
			set
			{
				_accountNo = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>HealthStatus</alias>
		///		<expression><![CDATA[[HealthStatus]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string HealthStatus
		{
			get
			{
				return _healthStatus;
			}
			set
			{
				_healthStatus = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>DormID</alias>
		///		<expression><![CDATA[[DormID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string DormID
		{
			get
			{
				return _dormID;
			}
			set
			{
				_dormID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>HouseID</alias>
		///		<expression><![CDATA[[HouseID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string HouseID
		{
			get
			{
				return _houseID;
			}
			set
			{
				_houseID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>ProgramID</alias>
		///		<expression><![CDATA[[ProgramID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string ProgramID
		{
			get
			{
				return _programID;
			}
			set
			{
				_programID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>CountryID</alias>
		///		<expression><![CDATA[[CountryID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string CountryID
		{
			get
			{
				return _countryID;
			}
			set
			{
				_countryID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>LanguageID</alias>
		///		<expression><![CDATA[[LanguageID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string LanguageID
		{
			get
			{
				return _languageID;
			}
			set
			{
				_languageID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>CityID</alias>
		///		<expression><![CDATA[[CityID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string CityID
		{
			get
			{
				return _cityID;
			}
			set
			{
				_cityID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>PlacementTest</alias>
		///		<expression><![CDATA[[PlacementTest]]></expression>
		///		<nullable>True</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public double? PlacementTest
		{
			// Null here is written to the PlacementTest column as DBNull; any value, including 0,
			// is written as a number.
			get
			{
				return _placementTest;
			}
			set
			{
				_placementTest = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Notes</alias>
		///		<expression><![CDATA[[Notes]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string Notes
		{
			get
			{
				return _notes;
			}
			set
			{
				_notes = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>PrevSch</alias>
		///		<expression><![CDATA[[PrevSch]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string PrevSch
		{
			get
			{
				return _prevSch;
			}
			set
			{
				_prevSch = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>PrevClass</alias>
		///		<expression><![CDATA[[PrevClass]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string PrevClass
		{
			get
			{
				return _prevClass;
			}
			set
			{
				_prevClass = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>FirstTermID</alias>
		///		<expression><![CDATA[[FirstTermID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string FirstTermID
		{
			get
			{
				return _firstTermID;
			}
			set
			{
				_firstTermID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>FirstClassID</alias>
		///		<expression><![CDATA[[FirstClassID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string FirstClassID
		{
			get
			{
				return _firstClassID;
			}
			set
			{
				_firstClassID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>ScholarshipID</alias>
		///		<expression><![CDATA[[ScholarshipID]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string ScholarshipID
		{
			get
			{
				return _scholarshipID;
			}
			set
			{
				_scholarshipID = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Image</alias>
		///		<expression><![CDATA[[Image]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public byte[] Image
		{
			// Returns the same array held in the field, so a caller who changes its bytes changes
			// this object's image too.
			get
			{
				return _image;
			}
			// Stores the caller's array reference as is; later changes the caller makes to that
			// array are seen here.
			set
			{
				_image = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>ContentType</alias>
		///		<expression><![CDATA[[ContentType]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string ContentType
		{
			get
			{
				return _contentType;
			}
			set
			{
				_contentType = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Graduated</alias>
		///		<expression><![CDATA[[Graduated]]></expression>
		///		<nullable>True</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public bool? Graduated
		{
			// A null here is distinct from false: MapTo writes DBNull for null and the boolean
			// value otherwise.
			get
			{
				return _graduated;
			}
			set
			{
				_graduated = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>GradDate</alias>
		///		<expression><![CDATA[[GradDate]]></expression>
		///		<nullable>True</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public DateTime? GradDate
		{
			get
			{
				return _gradDate;
			}
			set
			{
				_gradDate = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>CreateDate</alias>
		///		<expression><![CDATA[[CreateDate]]></expression>
		///		<nullable>True</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public DateTime? CreateDate
		{
			// Carries whatever date the caller or MapFrom supplied; it is passed as-is to insert,
			// update and search.
			get
			{
				return _createDate;
			}
			set
			{
				_createDate = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>Disabilities</alias>
		///		<expression><![CDATA[[Disabilities]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string Disabilities
		{
			get
			{
				return _disabilities;
			}
			set
			{
				_disabilities = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>BloodGroup</alias>
		///		<expression><![CDATA[[BloodGroup]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string BloodGroup
		{
			get
			{
				return _bloodGroup;
			}
			set
			{
				_bloodGroup = value;
			}
		}

		/// <Summary>
		///		<usage></usage>
		///		<alias>SpecialNeed</alias>
		///		<expression><![CDATA[[SpecialNeed]]></expression>
		///		<nullable>False</nullable>
		///		<objectname></objectname>
		/// </Summary>
		public string SpecialNeed
		{
			get
			{
				return _specialNeed;
			}
			set
			{
				_specialNeed = value;
			}
		}
		#endregion

		#region Mapping Methods
		/// <summary>
		/// Writes the values of this object to a DataSet.
		/// </summary>
		/// <param name="ds">A DataSet.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		protected void MapTo(DataSet ds)
		{
			// A null argument is swapped for a local DataSet so the column and row building below
			// always has a target.
			if(ds == null)
				ds = new DataSet();
			if(ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			// Columns are added on every call without checking, and a DataTable rejects a second
			// column with the same name, so MapTo expects a DataSet that does not yet hold these
			// columns; Update(DbTransaction) always passes a new one.
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Surname", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FirstName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("OtherName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Gender", typeof(string));
			// A DataColumn cannot be typed as Nullable<T>, so each nullable property gets the
			// underlying type and absence is carried as DBNull instead.
			ds.Tables[TABLE_NAME].Columns.Add("DOB", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("POB", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PostAddress", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PhoneNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PassportNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("NationalIDCardNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Religion", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Denomination", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("MaritalStatus", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("DOA", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("AccountNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("HealthStatus", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("DormID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("HouseID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ProgramID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CountryID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("LanguageID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CityID", typeof(string));
			// Typed double to match the PlacementTest property; a null property becomes DBNull in
			// the row, never 0.
			ds.Tables[TABLE_NAME].Columns.Add("PlacementTest", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("Notes", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PrevSch", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PrevClass", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FirstTermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FirstClassID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ScholarshipID", typeof(string));
			// Stored as a byte array column so MapFrom can cast it straight back to byte[].
			ds.Tables[TABLE_NAME].Columns.Add("Image", typeof(byte[]));
			ds.Tables[TABLE_NAME].Columns.Add("ContentType", typeof(string));
			// Typed bool; the three-state property maps null to DBNull, true and false to the
			// boolean value.
			ds.Tables[TABLE_NAME].Columns.Add("Graduated", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("GradDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("CreateDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("Disabilities", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("BloodGroup", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SpecialNeed", typeof(string));

			// NewRow builds a row shaped by the 40 columns just added, but the row stays detached
			// from the table until Rows.Add at the end.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			// A DataRow holds DBNull, not null, for a missing value, so each reference property is
			// tested for null; an empty string is not null and is written as an empty string.
			if(StudentID == null)
				dr["StudentID"] = DBNull.Value;
			else
				dr["StudentID"] = StudentID;

			if(SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;

			if(Surname == null)
				dr["Surname"] = DBNull.Value;
			else
				dr["Surname"] = Surname;

			if(FirstName == null)
				dr["FirstName"] = DBNull.Value;
			else
				dr["FirstName"] = FirstName;

			if(OtherName == null)
				dr["OtherName"] = DBNull.Value;
			else
				dr["OtherName"] = OtherName;

			if(Gender == null)
				dr["Gender"] = DBNull.Value;
			else
				dr["Gender"] = Gender;

			// Nullable properties are tested with HasValue; when set, the boxed value is the
			// underlying DateTime, which fits the DateTime column.
			if (!Dob.HasValue)
				dr["DOB"] = DBNull.Value;
			else
				dr["DOB"] = Dob;

			if(Pob == null)
				dr["POB"] = DBNull.Value;
			else
				dr["POB"] = Pob;

			if(PostAddress == null)
				dr["PostAddress"] = DBNull.Value;
			else
				dr["PostAddress"] = PostAddress;

			if(Email == null)
				dr["Email"] = DBNull.Value;
			else
				dr["Email"] = Email;

			if(PhoneNo == null)
				dr["PhoneNo"] = DBNull.Value;
			else
				dr["PhoneNo"] = PhoneNo;

			if(PassportNo == null)
				dr["PassportNo"] = DBNull.Value;
			else
				dr["PassportNo"] = PassportNo;

			if(NationalIDCardNo == null)
				dr["NationalIDCardNo"] = DBNull.Value;
			else
				dr["NationalIDCardNo"] = NationalIDCardNo;

			// Same null-to-DBNull rule as the other strings; the this prefix makes no difference
			// to the result.
			if(this.Religion == null)
				dr["Religion"] = DBNull.Value;
			else
				dr["Religion"] = this.Religion;

			if(this.Denomination == null)
				dr["Denomination"] = DBNull.Value;
			else
				dr["Denomination"] = this.Denomination;

			if(MaritalStatus == null)
				dr["MaritalStatus"] = DBNull.Value;
			else
				dr["MaritalStatus"] = MaritalStatus;

			if (!Doa.HasValue)
				dr["DOA"] = DBNull.Value;
			else
				dr["DOA"] = Doa;

			if(AccountNo == null)
				dr["AccountNo"] = DBNull.Value;
			else
				dr["AccountNo"] = AccountNo;

			if(HealthStatus == null)
				dr["HealthStatus"] = DBNull.Value;
			else
				dr["HealthStatus"] = HealthStatus;

			if(DormID == null)
				dr["DormID"] = DBNull.Value;
			else
				dr["DormID"] = DormID;

			if(HouseID == null)
				dr["HouseID"] = DBNull.Value;
			else
				dr["HouseID"] = HouseID;

			if(ProgramID == null)
				dr["ProgramID"] = DBNull.Value;
			else
				dr["ProgramID"] = ProgramID;

			if(CountryID == null)
				dr["CountryID"] = DBNull.Value;
			else
				dr["CountryID"] = CountryID;

			if(LanguageID == null)
				dr["LanguageID"] = DBNull.Value;
			else
				dr["LanguageID"] = LanguageID;

			if(CityID == null)
				dr["CityID"] = DBNull.Value;
			else
				dr["CityID"] = CityID;

			// A set value such as 55.0 is stored as the double 55.0; an unset one becomes DBNull.
			if (!PlacementTest.HasValue)
				dr["PlacementTest"] = DBNull.Value;
			else
				dr["PlacementTest"] = PlacementTest;

			if(Notes == null)
				dr["Notes"] = DBNull.Value;
			else
				dr["Notes"] = Notes;

			if(PrevSch == null)
				dr["PrevSch"] = DBNull.Value;
			else
				dr["PrevSch"] = PrevSch;

			if(PrevClass == null)
				dr["PrevClass"] = DBNull.Value;
			else
				dr["PrevClass"] = PrevClass;

			if(FirstTermID == null)
				dr["FirstTermID"] = DBNull.Value;
			else
				dr["FirstTermID"] = FirstTermID;

			if(FirstClassID == null)
				dr["FirstClassID"] = DBNull.Value;
			else
				dr["FirstClassID"] = FirstClassID;

			if(ScholarshipID == null)
				dr["ScholarshipID"] = DBNull.Value;
			else
				dr["ScholarshipID"] = ScholarshipID;

			// A null array becomes DBNull; otherwise the same array reference is placed in the
			// row.
			if(Image == null)
				dr["Image"] = DBNull.Value;
			else
				dr["Image"] = Image;

			if(ContentType == null)
				dr["ContentType"] = DBNull.Value;
			else
				dr["ContentType"] = ContentType;

			// Null becomes DBNull; true or false is stored as the boolean value.
			if (!Graduated.HasValue)
				dr["Graduated"] = DBNull.Value;
			else
				dr["Graduated"] = Graduated;

			if (!GradDate.HasValue)
				dr["GradDate"] = DBNull.Value;
			else
				dr["GradDate"] = GradDate;

			if (!CreateDate.HasValue)
				dr["CreateDate"] = DBNull.Value;
			else
				dr["CreateDate"] = CreateDate;

			if(Disabilities == null)
				dr["Disabilities"] = DBNull.Value;
			else
				dr["Disabilities"] = Disabilities;

			if(BloodGroup == null)
				dr["BloodGroup"] = DBNull.Value;
			else
				dr["BloodGroup"] = BloodGroup;

			if(SpecialNeed == null)
				dr["SpecialNeed"] = DBNull.Value;
			else
				dr["SpecialNeed"] = SpecialNeed;

			// Adding the row puts it in the Added state and makes it the table's only row, which
			// Update(DbTransaction) relies on when it reads Rows[0].
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Sets the values of this object from a DataRow.
		/// </summary>
		/// <param name="dr">A DataRow.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		protected void MapFrom(DataRow dr)
		{
			// Every column is looked up by name, so the row must carry all 40 column names used
			// here; a missing name makes the DataRow indexer throw.
			if (dr["StudentID"] == DBNull.Value)
				StudentID = null;
			else
				StudentID = Convert.ToString(dr["StudentID"]);

			if (dr["SchoolID"] == DBNull.Value)
				SchoolID = null;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);

			if (dr["Surname"] == DBNull.Value)
				Surname = null;
			else
				Surname = Convert.ToString(dr["Surname"]);

			if (dr["FirstName"] == DBNull.Value)
				FirstName = null;
			else
				FirstName = Convert.ToString(dr["FirstName"]);

			if (dr["OtherName"] == DBNull.Value)
				OtherName = null;
			else
				OtherName = Convert.ToString(dr["OtherName"]);

			if (dr["Gender"] == DBNull.Value)
				Gender = null;
			else
				Gender = Convert.ToString(dr["Gender"]);

			// Convert.ToDateTime returns a DateTime value unchanged, and parses a string with the
			// current culture if the column came back as text.
			if (dr["DOB"] == DBNull.Value)
				Dob = null;
			else
				Dob = Convert.ToDateTime(dr["DOB"]);

			if (dr["POB"] == DBNull.Value)
				Pob = null;
			else
				Pob = Convert.ToString(dr["POB"]);

			if (dr["PostAddress"] == DBNull.Value)
				PostAddress = null;
			else
				PostAddress = Convert.ToString(dr["PostAddress"]);

			if (dr["Email"] == DBNull.Value)
				Email = null;
			else
				Email = Convert.ToString(dr["Email"]);

			if (dr["PhoneNo"] == DBNull.Value)
				PhoneNo = null;
			else
				PhoneNo = Convert.ToString(dr["PhoneNo"]);

			if (dr["PassportNo"] == DBNull.Value)
				PassportNo = null;
			else
				PassportNo = Convert.ToString(dr["PassportNo"]);

			if (dr["NationalIDCardNo"] == DBNull.Value)
				NationalIDCardNo = null;
			else
				NationalIDCardNo = Convert.ToString(dr["NationalIDCardNo"]);

			if (dr["Religion"] == DBNull.Value)
				this.Religion = null;
			else
				this.Religion = Convert.ToString(dr["Religion"]);

			if (dr["Denomination"] == DBNull.Value)
				this.Denomination = null;
			else
				this.Denomination = Convert.ToString(dr["Denomination"]);

			if (dr["MaritalStatus"] == DBNull.Value)
				MaritalStatus = null;
			else
				MaritalStatus = Convert.ToString(dr["MaritalStatus"]);

			if (dr["DOA"] == DBNull.Value)
				Doa = null;
			else
				Doa = Convert.ToDateTime(dr["DOA"]);

			if (dr["AccountNo"] == DBNull.Value)
				AccountNo = null;
			else
				AccountNo = Convert.ToString(dr["AccountNo"]);

			if (dr["HealthStatus"] == DBNull.Value)
				HealthStatus = null;
			else
				HealthStatus = Convert.ToString(dr["HealthStatus"]);

			if (dr["DormID"] == DBNull.Value)
				DormID = null;
			else
				DormID = Convert.ToString(dr["DormID"]);

			if (dr["HouseID"] == DBNull.Value)
				HouseID = null;
			else
				HouseID = Convert.ToString(dr["HouseID"]);

			if (dr["ProgramID"] == DBNull.Value)
				ProgramID = null;
			else
				ProgramID = Convert.ToString(dr["ProgramID"]);

			if (dr["CountryID"] == DBNull.Value)
				CountryID = null;
			else
				CountryID = Convert.ToString(dr["CountryID"]);

			if (dr["LanguageID"] == DBNull.Value)
				LanguageID = null;
			else
				LanguageID = Convert.ToString(dr["LanguageID"]);

			if (dr["CityID"] == DBNull.Value)
				CityID = null;
			else
				CityID = Convert.ToString(dr["CityID"]);

			// A non-null value is converted to double, so an integer 80 in the column arrives as
			// 80.0.
			if (dr["PlacementTest"] == DBNull.Value)
				PlacementTest = null;
			else
				PlacementTest = Convert.ToDouble(dr["PlacementTest"]);

			if (dr["Notes"] == DBNull.Value)
				Notes = null;
			else
				Notes = Convert.ToString(dr["Notes"]);

			if (dr["PrevSch"] == DBNull.Value)
				PrevSch = null;
			else
				PrevSch = Convert.ToString(dr["PrevSch"]);

			if (dr["PrevClass"] == DBNull.Value)
				PrevClass = null;
			else
				PrevClass = Convert.ToString(dr["PrevClass"]);

			if (dr["FirstTermID"] == DBNull.Value)
				FirstTermID = null;
			else
				FirstTermID = Convert.ToString(dr["FirstTermID"]);

			if (dr["FirstClassID"] == DBNull.Value)
				FirstClassID = null;
			else
				FirstClassID = Convert.ToString(dr["FirstClassID"]);

			if (dr["ScholarshipID"] == DBNull.Value)
				ScholarshipID = null;
			else
				ScholarshipID = Convert.ToString(dr["ScholarshipID"]);

			// A cast, not a conversion: a value that is not a byte array throws
			// InvalidCastException here.
			if (dr["Image"] == DBNull.Value)
				Image = null;
			else
				Image = (byte[]) dr["Image"];

			if (dr["ContentType"] == DBNull.Value)
				ContentType = null;
			else
				ContentType = Convert.ToString(dr["ContentType"]);

			// Convert.ToBoolean turns a bit column's boolean through unchanged and a numeric value
			// into false for 0 and true otherwise.
			if (dr["Graduated"] == DBNull.Value)
				Graduated = null;
			else
				Graduated = Convert.ToBoolean(dr["Graduated"]);

			if (dr["GradDate"] == DBNull.Value)
				GradDate = null;
			else
				GradDate = Convert.ToDateTime(dr["GradDate"]);

			// DBNull gives null; any other value is converted, so the object reflects whatever
			// date the database stored.
			if (dr["CreateDate"] == DBNull.Value)
				CreateDate = null;
			else
				CreateDate = Convert.ToDateTime(dr["CreateDate"]);

			if (dr["Disabilities"] == DBNull.Value)
				Disabilities = null;
			else
				Disabilities = Convert.ToString(dr["Disabilities"]);

			if (dr["BloodGroup"] == DBNull.Value)
				BloodGroup = null;
			else
				BloodGroup = Convert.ToString(dr["BloodGroup"]);

			if (dr["SpecialNeed"] == DBNull.Value)
				SpecialNeed = null;
			else
				SpecialNeed = Convert.ToString(dr["SpecialNeed"]);

		}

		/// <summary>
		/// Gets an array of Students objects from a DataSet.
		/// </summary>
		/// <param name="ds">A DataSet containing the values for the Students objects.</param>
		/// <returns>An array of Students objects.</returns>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public static Students[] MapFrom(DataSet ds)
		{
			// Results are gathered in a list and returned as an array, in the order of the table's
			// rows.
			List<Students> resultCollection = new List<Students>();

			// A null DataSet is rejected with an ApplicationException rather than returning an
			// empty array.
			if(ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			// A table with no rows gives an empty array, so a search that matches nothing returns
			// Students[0] instead of throwing.
			if(ds.Tables[TABLE_NAME].Rows.Count == 0)
				return resultCollection.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [" + "[pupil].[Students]" + "] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [" + "[pupil].[Students]" + "] is empty.");
			// The table is found by the TABLE_NAME value, which is why Get and Search rename the
			// first result table to that name before mapping.
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				// Each row gets its own new object filled by the protected row overload of
				// MapFrom.
				Students t = new Students();
				t.MapFrom(dr);
				resultCollection.Add(t);
			}
			return resultCollection.ToArray();
		}

		#endregion

		#region Static Get Method

		/// <summary>
		/// Gets an object from the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Students Get(string studentID, string schoolID)
		{
			// The object starts with every field null and is filled only from the first returned
			// row.
			Students t = new Students();

			// The parameterless CreateDatabase call uses the default database named in
			// configuration.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[pupil].Students_SELECT";
			// Passing values to GetStoredProcCommand makes the library match them to the
			// procedure's parameters by position, so the student value must come first and the
			// school value second.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID);

			// ExecuteDataSet opens and closes its own connection; Get takes no transaction.
			DataSet ds = database.ExecuteDataSet(dbCommand);

			// No rows means an ApplicationException. The message joins the two key values with no
			// separator: student S01 and school SCH1 give "Could not get Students ID:S01SCH1 from
			// Database."
			if(ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get Students ID:" + studentID.ToString() + schoolID.ToString()+ " from Database.");

			// Renamed to the TABLE_NAME value so the set matches the name used elsewhere; the
			// mapping below reads the row directly and does not need the name.
			ds.Tables[0].TableName = TABLE_NAME;

			// Only the first row is mapped; any further rows the procedure returns are ignored.
			t.MapFrom(ds.Tables[0].Rows[0]);
			return t;
		}

		#endregion

		#region Insert Methods

		/// <summary>
		/// Inserts a Students object into the database.
		/// </summary>
		/// <param name="transaction">A DbTransaction object to insert the Students object under.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public void Insert(string studentID, string schoolID, string surname, string firstName, string otherName, string gender, DateTime? dob, string pob, string postAddress, string email, string phoneNo, string passportNo, string nationalIDCardNo, string religion, string denomination, string maritalStatus, DateTime? doa, string accountNo, string healthStatus, string dormID, string houseID, string programID, string countryID, string languageID, string cityID, double? placementTest, string notes, string prevSch, string prevClass, string firstTermID, string firstClassID, string scholarshipID, byte[] image, string contentType, bool? graduated, DateTime? gradDate, DateTime? createDate, string disabilities, string bloodGroup, string specialNeed, DbTransaction transaction)
		{
			// Uses only its arguments, not this object's properties, so any instance can be used
			// to insert any values.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[pupil].Students_INSERT";
			// The 40 values are matched to the insert procedure's parameters by position, so their
			// order here must stay the same as the procedure's parameter list; a null argument
			// becomes a database NULL through the library.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, surname, firstName, otherName, gender, dob, pob, postAddress, email, phoneNo, passportNo, nationalIDCardNo, religion, denomination, maritalStatus, doa, accountNo, healthStatus, dormID, houseID, programID, countryID, languageID, cityID, placementTest, notes, prevSch, prevClass, firstTermID, firstClassID, scholarshipID, image, contentType, graduated, gradDate, createDate, disabilities, bloodGroup, specialNeed);
			// With a transaction the command runs on that transaction's connection and commits or
			// rolls back with it; without one the library opens its own connection. The scalar
			// result is not returned to the caller.
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		/// <summary>
		/// Inserts a Students object into the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string studentID, string schoolID, string surname, string firstName, string otherName, string gender, DateTime? dob, string pob, string postAddress, string email, string phoneNo, string passportNo, string nationalIDCardNo, string religion, string denomination, string maritalStatus, DateTime? doa, string accountNo, string healthStatus, string dormID, string houseID, string programID, string countryID, string languageID, string cityID, double? placementTest, string notes, string prevSch, string prevClass, string firstTermID, string firstClassID, string scholarshipID, byte[] image, string contentType, bool? graduated, DateTime? gradDate, DateTime? createDate, string disabilities, string bloodGroup, string specialNeed)
		{
			// Same insert with no transaction; this is the overload marked as the default insert
			// for data-source tooling.
			Insert(studentID, schoolID, surname, firstName, otherName, gender, dob, pob, postAddress, email, phoneNo, passportNo, nationalIDCardNo, religion, denomination, maritalStatus, doa, accountNo, healthStatus, dormID, houseID, programID, countryID, languageID, cityID, placementTest, notes, prevSch, prevClass, firstTermID, firstClassID, scholarshipID, image, contentType, graduated, gradDate, createDate, disabilities, bloodGroup, specialNeed, null);
		}

		/// <summary>
		/// Inserts a Students object into the database.
		/// </summary>
		/// <param name="transaction">A DbTransaction object to insert the Students object under.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public void Insert(DbTransaction transaction)
		{
			// Passes every property in the same order as the explicit overload's parameters, so
			// adding a column means changing this call, that overload and the procedure together.
			Insert(this.StudentID, this.SchoolID, this.Surname, this.FirstName, this.OtherName, this.Gender, this.Dob, this.Pob, this.PostAddress, this.Email, this.PhoneNo, this.PassportNo, this.NationalIDCardNo, this.Religion, this.Denomination, this.MaritalStatus, this.Doa, this.AccountNo, this.HealthStatus, this.DormID, this.HouseID, this.ProgramID, this.CountryID, this.LanguageID, this.CityID, this.PlacementTest, this.Notes, this.PrevSch, this.PrevClass, this.FirstTermID, this.FirstClassID, this.ScholarshipID, this.Image, this.ContentType, this.Graduated, this.GradDate, this.CreateDate, this.Disabilities, this.BloodGroup, this.SpecialNeed, transaction);
		}

		/// <summary>
		/// Inserts this Students object into the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public void Insert()
		{
			// Insert(DbTransaction) is the only one-argument Insert, so null binds to it and the
			// insert runs without a caller transaction.
			Insert(null);
		}
		#endregion

		#region Update Methods

		/// <summary>
		/// Update a Students object in the database.
		/// </summary>
		/// <param name="transaction">A DbTransaction object to update the Students object under.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public static void Update(string studentID, string schoolID, string surname, string firstName, string otherName, string gender, DateTime? dob, string pob, string postAddress, string email, string phoneNo, string passportNo, string nationalIDCardNo, string religion, string denomination, string maritalStatus, DateTime? doa, string accountNo, string healthStatus, string dormID, string houseID, string programID, string countryID, string languageID, string cityID, double? placementTest, string notes, string prevSch, string prevClass, string firstTermID, string firstClassID, string scholarshipID, byte[] image, string contentType, bool? graduated, DateTime? gradDate, DateTime? createDate, string disabilities, string bloodGroup, string specialNeed, DbTransaction transaction)
		{
			// Static update path: values come straight from the arguments rather than from a
			// DataSet.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[pupil].Students_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters asks the database for the procedure's parameter list, a round
			// trip on every call, so the parameters can then be set by name.
			database.DiscoverParameters(dbCommand);

			// Parameters are set by name, so their order does not matter, but each name must exist
			// in the procedure or the lookup fails.
			dbCommand.Parameters["@studentID"].Value = studentID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@surname"].Value = surname;
			dbCommand.Parameters["@firstName"].Value = firstName;
			dbCommand.Parameters["@otherName"].Value = otherName;
			dbCommand.Parameters["@gender"].Value = gender;
			// A null DateTime? boxes to a null reference, which the loop below turns into DBNull.
			dbCommand.Parameters["@dob"].Value = dob;
			dbCommand.Parameters["@pob"].Value = pob;
			dbCommand.Parameters["@postAddress"].Value = postAddress;
			dbCommand.Parameters["@email"].Value = email;
			dbCommand.Parameters["@phoneNo"].Value = phoneNo;
			dbCommand.Parameters["@passportNo"].Value = passportNo;
			dbCommand.Parameters["@nationalIDCardNo"].Value = nationalIDCardNo;
			dbCommand.Parameters["@religion"].Value = religion;
			dbCommand.Parameters["@denomination"].Value = denomination;
			dbCommand.Parameters["@maritalStatus"].Value = maritalStatus;
			dbCommand.Parameters["@doa"].Value = doa;
			dbCommand.Parameters["@accountNo"].Value = accountNo;
			dbCommand.Parameters["@healthStatus"].Value = healthStatus;
			dbCommand.Parameters["@dormID"].Value = dormID;
			dbCommand.Parameters["@houseID"].Value = houseID;
			dbCommand.Parameters["@programID"].Value = programID;
			dbCommand.Parameters["@countryID"].Value = countryID;
			dbCommand.Parameters["@languageID"].Value = languageID;
			dbCommand.Parameters["@cityID"].Value = cityID;
			dbCommand.Parameters["@placementTest"].Value = placementTest;
			dbCommand.Parameters["@notes"].Value = notes;
			dbCommand.Parameters["@prevSch"].Value = prevSch;
			dbCommand.Parameters["@prevClass"].Value = prevClass;
			dbCommand.Parameters["@firstTermID"].Value = firstTermID;
			dbCommand.Parameters["@firstClassID"].Value = firstClassID;
			dbCommand.Parameters["@scholarshipID"].Value = scholarshipID;
			dbCommand.Parameters["@image"].Value = image;
			dbCommand.Parameters["@contentType"].Value = contentType;
			dbCommand.Parameters["@graduated"].Value = graduated;
			dbCommand.Parameters["@gradDate"].Value = gradDate;
			dbCommand.Parameters["@createDate"].Value = createDate;
			dbCommand.Parameters["@disabilities"].Value = disabilities;
			dbCommand.Parameters["@bloodGroup"].Value = bloodGroup;
			dbCommand.Parameters["@specialNeed"].Value = specialNeed;
			// ADO.NET treats a parameter whose Value is null as not supplied, so every null is
			// replaced by DBNull to send an explicit SQL NULL; for example a null dob reaches the
			// procedure as NULL.
			foreach (DbParameter parameter in dbCommand.Parameters)
			{
				if (parameter.Value == null)
					parameter.Value = DBNull.Value;
			}

			// Runs inside the caller's transaction when one is given, otherwise on a connection
			// the library opens and closes.
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}

		/// <summary>
		/// Update a Students object in the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string studentID, string schoolID, string surname, string firstName, string otherName, string gender, DateTime? dob, string pob, string postAddress, string email, string phoneNo, string passportNo, string nationalIDCardNo, string religion, string denomination, string maritalStatus, DateTime? doa, string accountNo, string healthStatus, string dormID, string houseID, string programID, string countryID, string languageID, string cityID, double? placementTest, string notes, string prevSch, string prevClass, string firstTermID, string firstClassID, string scholarshipID, byte[] image, string contentType, bool? graduated, DateTime? gradDate, DateTime? createDate, string disabilities, string bloodGroup, string specialNeed)
		{
			// Same update with no transaction; this is the overload marked as the default update
			// for data-source tooling.
			Update(studentID, schoolID, surname, firstName, otherName, gender, dob, pob, postAddress, email, phoneNo, passportNo, nationalIDCardNo, religion, denomination, maritalStatus, doa, accountNo, healthStatus, dormID, houseID, programID, countryID, languageID, cityID, placementTest, notes, prevSch, prevClass, firstTermID, firstClassID, scholarshipID, image, contentType, graduated, gradDate, createDate, disabilities, bloodGroup, specialNeed, null);
		}

		/// <summary>
		/// Updates a Students object in the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		/// <param name="students">A Students object.</param>
		public static void Update(Students students)
		{
			// Delegates to the instance Update(), which takes the DataSet and adapter path rather
			// than the explicit-parameter path; a null argument throws NullReferenceException.
			students.Update();
		}

		/// <summary>
		/// Updates a Students object in the database.
		/// </summary>
		/// <param name="transaction">A DbTransaction object to update the Students object under.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		/// <param name="students">A Students object.</param>
		public static void Update(Students students, DbTransaction transaction)
		{
			// Same as the one-argument overload but runs inside the given transaction.
			students.Update(transaction);
		}

		/// <summary>
		/// Update a Students object in the database.
		/// </summary>
		/// <param name="transaction">A DbTransaction object to update the Students object under.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public void Update(DbTransaction transaction)
		{
			// Instance update path: the object's properties reach the procedure through a one-row
			// DataSet and a data adapter.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[pupil].Students_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// The procedure's parameters are discovered so each one can be bound by name to a
			// column below.
			database.DiscoverParameters(dbCommand);

			// SourceColumn tells the adapter which row column to copy into each parameter when the
			// update command runs; the names must match the columns MapTo creates, including the
			// upper-case DOB, POB and DOA.
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@surname"].SourceColumn = "Surname";
			dbCommand.Parameters["@firstName"].SourceColumn = "FirstName";
			dbCommand.Parameters["@otherName"].SourceColumn = "OtherName";
			dbCommand.Parameters["@gender"].SourceColumn = "Gender";
			dbCommand.Parameters["@dob"].SourceColumn = "DOB";
			dbCommand.Parameters["@pob"].SourceColumn = "POB";
			dbCommand.Parameters["@postAddress"].SourceColumn = "PostAddress";
			dbCommand.Parameters["@email"].SourceColumn = "Email";
			dbCommand.Parameters["@phoneNo"].SourceColumn = "PhoneNo";
			dbCommand.Parameters["@passportNo"].SourceColumn = "PassportNo";
			dbCommand.Parameters["@nationalIDCardNo"].SourceColumn = "NationalIDCardNo";
			dbCommand.Parameters["@religion"].SourceColumn = "Religion";
			dbCommand.Parameters["@denomination"].SourceColumn = "Denomination";
			dbCommand.Parameters["@maritalStatus"].SourceColumn = "MaritalStatus";
			dbCommand.Parameters["@doa"].SourceColumn = "DOA";
			dbCommand.Parameters["@accountNo"].SourceColumn = "AccountNo";
			dbCommand.Parameters["@healthStatus"].SourceColumn = "HealthStatus";
			dbCommand.Parameters["@dormID"].SourceColumn = "DormID";
			dbCommand.Parameters["@houseID"].SourceColumn = "HouseID";
			dbCommand.Parameters["@programID"].SourceColumn = "ProgramID";
			dbCommand.Parameters["@countryID"].SourceColumn = "CountryID";
			dbCommand.Parameters["@languageID"].SourceColumn = "LanguageID";
			dbCommand.Parameters["@cityID"].SourceColumn = "CityID";
			dbCommand.Parameters["@placementTest"].SourceColumn = "PlacementTest";
			dbCommand.Parameters["@notes"].SourceColumn = "Notes";
			dbCommand.Parameters["@prevSch"].SourceColumn = "PrevSch";
			dbCommand.Parameters["@prevClass"].SourceColumn = "PrevClass";
			dbCommand.Parameters["@firstTermID"].SourceColumn = "FirstTermID";
			dbCommand.Parameters["@firstClassID"].SourceColumn = "FirstClassID";
			dbCommand.Parameters["@scholarshipID"].SourceColumn = "ScholarshipID";
			dbCommand.Parameters["@image"].SourceColumn = "Image";
			dbCommand.Parameters["@contentType"].SourceColumn = "ContentType";
			dbCommand.Parameters["@graduated"].SourceColumn = "Graduated";
			dbCommand.Parameters["@gradDate"].SourceColumn = "GradDate";
			dbCommand.Parameters["@createDate"].SourceColumn = "CreateDate";
			dbCommand.Parameters["@disabilities"].SourceColumn = "Disabilities";
			dbCommand.Parameters["@bloodGroup"].SourceColumn = "BloodGroup";
			dbCommand.Parameters["@specialNeed"].SourceColumn = "SpecialNeed";

			// A new DataSet, so MapTo adds the table and its columns exactly once.
			DataSet ds = new DataSet();
			// MapTo fills the table with one row in the Added state, built from this object's
			// current properties.
			MapTo(ds);
			// AcceptChanges moves the Added row to Unchanged.
			ds.AcceptChanges();
			// Marking the row Modified makes the adapter send it to the update command; left as
			// Added it would need the insert command, which is passed as null, and left Unchanged
			// it would be skipped.
			ds.Tables[0].Rows[0].SetModified();

			// Only the update command is supplied; insert and delete commands are null, which
			// works because the single row is Modified. The transaction overload runs the update
			// inside the caller's transaction.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		/// <summary>
		/// Updates this Students object in the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public void Update()
		{
			// Runs the DataSet update with no caller transaction.
			this.Update(null);
		}
		#endregion

		#region Delete Methods
		/// <summary>
		/// Deletes a Students object in the database.
		/// </summary>
		/// <param name="transaction">A DbTransaction object to delete the Students object under.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string studentID, string schoolID, DbTransaction transaction)
		{
			// Deletes by key only; no other column takes part.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[pupil].Students_DELETE";
			// The two key values are matched to the delete procedure's parameters by position,
			// student first.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID);
			// With a transaction the delete runs on its connection and is undone if the caller
			// rolls back; otherwise it runs on its own connection.
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		/// Deletes a Students object in the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string studentID, string schoolID)
		{
			// Same delete with no transaction; marked as the default delete for data-source
			// tooling.
			Delete(studentID, schoolID, null);
		}

		/// <summary>
		/// Deletes this Students object in the database.
		/// </summary>
		/// <param name="transaction">A DbTransaction object to delete the Students object under.</param>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public void Delete(DbTransaction transaction)
		{
			// Deletes using this object's own key values; its other properties are not sent.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[pupil].Students_DELETE";
			// StudentID and SchoolID are read at call time, so both must be set, for example by
			// Get or MapFrom, before deleting.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, StudentID, SchoolID);
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		/// Deletes this Students object in the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		public void Delete()
		{
			// Deletes this object's row without a caller transaction.
			this.Delete(null);
		}
		#endregion

		#region Static Search Methods

		/// <summary>
		/// Search all Students objects in the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Students[] Search(string studentID, string schoolID, string surname, string firstName, string otherName, string gender, DateTime? dob, string pob, string postAddress, string email, string phoneNo, string passportNo, string nationalIDCardNo, string religion, string denomination, string maritalStatus, DateTime? doa, string accountNo, string healthStatus, string dormID, string houseID, string programID, string countryID, string languageID, string cityID, double? placementTest, string notes, string prevSch, string prevClass, string firstTermID, string firstClassID, string scholarshipID, byte[] image, string contentType, bool? graduated, DateTime? gradDate, DateTime? createDate, string disabilities, string bloodGroup, string specialNeed)
		{
			// Every one of the 40 values is sent as a filter; how null or set values narrow the
			// result is decided inside the search procedure.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[pupil].Students_SEARCH";
			// Values are matched to the search procedure's parameters by position, in the same
			// order as the property list elsewhere in this class.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, surname, firstName, otherName, gender, dob, pob, postAddress, email, phoneNo, passportNo, nationalIDCardNo, religion, denomination, maritalStatus, doa, accountNo, healthStatus, dormID, houseID, programID, countryID, languageID, cityID, placementTest, notes, prevSch, prevClass, firstTermID, firstClassID, scholarshipID, image, contentType, graduated, gradDate, createDate, disabilities, bloodGroup, specialNeed);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// The first result table is renamed because MapFrom(DataSet) finds its table by the
			// TABLE_NAME value; without this the lookup would not find it.
			ds.Tables[0].TableName = TABLE_NAME;
			// Zero matching rows give an empty array rather than an exception.
			return MapFrom(ds);
		}

		///<summary>
		///Search all Students objects in the database.
		///</summary>
		///<param name="searchObject">A Students object.</param>
		///<returns>An array of Students objects.</returns>
		public static Students[] Search(Students searchObject)
		{
			// Copies each property of the sample object into the matching filter slot; a null
			// sample throws NullReferenceException on the first property read.
			return Search(searchObject.StudentID, searchObject.SchoolID, searchObject.Surname, searchObject.FirstName, searchObject.OtherName, searchObject.Gender, searchObject.Dob, searchObject.Pob, searchObject.PostAddress, searchObject.Email, searchObject.PhoneNo, searchObject.PassportNo, searchObject.NationalIDCardNo, searchObject.Religion, searchObject.Denomination, searchObject.MaritalStatus, searchObject.Doa, searchObject.AccountNo, searchObject.HealthStatus, searchObject.DormID, searchObject.HouseID, searchObject.ProgramID, searchObject.CountryID, searchObject.LanguageID, searchObject.CityID, searchObject.PlacementTest, searchObject.Notes, searchObject.PrevSch, searchObject.PrevClass, searchObject.FirstTermID, searchObject.FirstClassID, searchObject.ScholarshipID, searchObject.Image, searchObject.ContentType, searchObject.Graduated, searchObject.GradDate, searchObject.CreateDate, searchObject.Disabilities, searchObject.BloodGroup, searchObject.SpecialNeed);
		}

		/// <summary>
		/// Gets all Students objects in the database.
		/// </summary>
		/// <revisionHistory>
		///		<revision>
		///			<number>1</number>
		///			<date>12/8/2016 7:00:01 PM</date>
		///			<by>SYSTEM</by>
		///			<comments>Auto-Generated Method</comments>
		///		</revision>
		/// </revisionHistory>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Students[] Search()
		{
			// Forty nulls, one per filter parameter in the same order; this overload is marked as
			// the default select for data-source tooling.
			return Search(null, null, null, null, null, null, null, null, null, null,
				null, null, null, null, null, null, null, null, null, null,
				null, null, null, null, null, null, null, null, null, null,
				null, null, null, null, null, null, null, null, null, null);
		}
		#endregion
		#region Constructors

		/// <summary>
		/// Parameterless so Get, MapFrom(DataSet) and data-source tooling can create instances;
		/// every field starts null.
		/// </summary>
		public Students() 
		{
		}
		#endregion
		/// <summary>
		/// Used as the DataTable name inside DataSets, not run as SQL; as a static readonly field
		/// it is set when the type is initialized, before any static method here can read it.
		/// </summary>
		private static readonly string TABLE_NAME = "[pupil].[Students]";
	}
}
