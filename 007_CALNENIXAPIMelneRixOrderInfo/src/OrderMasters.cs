/*
 * Extends the base order-master collection so that printing can switch to a donation or IVC report
 * definition. PrintACKorINV reads the CalledFrom code, sets one of two private flags, rewrites the
 * code to "ORD001" and passes every argument on to the base printer. GetReportDefinitionFile reads
 * those flags, so its override only applies after PrintACKorINV has set them on the same instance.
 * OrderMaster only forwards its constructors to the base.
 */
using System;
using System.Data;
using CALNENIX.API.Core;
using CALNENIX.Shared;
using CALNENIX.Common;

namespace CALNENIX.API.MelneRix.OrderInfo
{
   #region OrderInfo
   [System.SerializableAttribute()]
   public class OrderMasters : CALNENIX.API.BraleLix.OrderInfo.OrderMasters
   {
      private bool _boolCalledForDonationReport;
      private bool _boolCalledForIVRReport;
      public bool CalledForDonationReport
      {
         get { return _boolCalledForDonationReport; }
      }
      public bool CalledForIVRReport
      {
         get { return _boolCalledForIVRReport; }
      }
      /// <summary>
      /// The flags are not read from the serialized data, so a deserialized instance always starts
      /// with both off.
      /// </summary>
      public OrderMasters(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
          : base(info, context)
      {
         _boolCalledForDonationReport = false;
         _boolCalledForIVRReport = false;
      }
      public OrderMasters()
      {
         _boolCalledForDonationReport = false;
         _boolCalledForIVRReport = false;
      }
      public OrderMasters(string OrgId, string OrgUnitId)
          : base(OrgId, OrgUnitId)
      {
         _boolCalledForDonationReport = false;
      }

      public OrderMasters(string Name, IBusinessObject ParentObject)
         : base(Name, ParentObject)
      {
         _boolCalledForDonationReport = false;
      }
      public override string GetReportDefinitionFile(string pstrOrgID, string pstrOrgUnitID, string pstrOutputFormat = "INV", string pstrSubSystem = "ALL")
      {
         // The base result is kept unless one of the flags replaces it.
         String lstrReportDefination = base.GetReportDefinitionFile(pstrOrgID, pstrOrgUnitID, pstrOutputFormat, pstrSubSystem);
         if (CalledForDonationReport)
         {
            // A blank or whitespace application parameter falls back to the built-in donation
            // definition name.
            lstrReportDefination = CysaZa.GetAppParameterValue("USR", "ORD660_DONATION_REPORT");
            if (string.IsNullOrWhiteSpace(lstrReportDefination))
               lstrReportDefination = "ORD660_Donation";
         }
         // Tested after the donation branch, so if both flags were set the IVC definition would
         // win; PrintACKorINV never sets both.
         if (CalledForIVRReport)
            lstrReportDefination = "ORD660_IVC";

         // Only the exact ".RPT" and ".rpt" spellings are removed, e.g. "ORD660_Donation.rpt"
         // becomes "ORD660_Donation", while ".Rpt" would stay.
         return lstrReportDefination.Replace(".RPT", string.Empty).Replace(".rpt", string.Empty);
      }
      public override string PrintACKorINV(string ReportTitle, string Format, string CalledFrom, string OrderNumber = "", string WhereClause = "", DataSet poDSCollOrderLineNo = null, long TRSJobID = 0, DateTime ConfirmationDate = default(DateTime), string LineStatus = "", string InvoiceNo = "", string GroupBy = "")
      {
         // The flags are cleared on every call and set only for the two recognised codes,
         // so a call from another screen uses the default report choice.
         _boolCalledForDonationReport = false;
         _boolCalledForIVRReport = false;
         if (Utilities.StringsEqual(CalledFrom, "ORD660_DONATION", true))
         {
            _boolCalledForDonationReport = true;
            _boolCalledForIVRReport = false;
            // Replacing the code means the base printer handles the request as the "ORD001"
            // screen, and the second test below cannot also match.
            CalledFrom = "ORD001";
         }
         if (Utilities.StringsEqual(CalledFrom, "ORD660_IVC", true))
         {
            _boolCalledForDonationReport = false;
            _boolCalledForIVRReport = true;
            CalledFrom = "ORD001";
         }

         return base.PrintACKorINV(ReportTitle, Format, CalledFrom, OrderNumber, WhereClause, poDSCollOrderLineNo, TRSJobID, ConfirmationDate, LineStatus, InvoiceNo, GroupBy);
      }
   }

   /// <summary>
   /// Single-row order master; every constructor only forwards to the base.
   /// </summary>
   [System.SerializableAttribute()]
    public class OrderMaster : CALNENIX.API.BraleLix.OrderInfo.OrderMaster
   {
      public OrderMaster(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
          : base(info, context)
      {
      }

      public OrderMaster()
      {
      }

      public OrderMaster(IBusinessObjectCollection Container)
         : base(Container)
      {
      }

      public OrderMaster(IBusinessObjectCollection Container, DataRow Row)
         : base(Container, Row)
      {
      }
      public OrderMaster(ISchema Schema)
         : base(Schema)
      { 

      }


    }
   #endregion
}
