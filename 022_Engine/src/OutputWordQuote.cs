/*
 * Builds a quote output that comes with a fixed set of named fields: contact and company details
 * for both sides, a logo and a product image, payment and shipping terms, dates, a job number and
 * a bill-of-materials table. The constructor lets the base output finish its setup first, then
 * creates every field with this output as parent, so all fields exist as soon as the object does.
 */
namespace Engine
{
    /// <summary>
    /// Each public field holds the object created in InitializePropertyFields and is set once by
    /// the constructor.
    /// </summary>
    public class OutputWordQuote : OutputWord
    {
        #region Properties

        public WordContentField YourContactName;
        public WordContentField YourCompanyName;
        public WordContentField YourCompanySlogan;
        public WordContentField YourAddress;
        public WordContentField YourPhone;
        public WordContentField YourEmail;

        public WordContentField CustomerContactName;
        public WordContentField CustomerCompanyName;
        public WordContentField CustomerAddress;
        public WordContentField CustomerPhone;
        public WordContentField CustomerEmail;
        public WordContentImageField Logo;
        public WordContentImageField ProductImage;

        public WordContentField PaymentTerms;
        public WordContentField DeliveryDate;
        public WordContentField DueDate;
        public WordContentField ExpirationDate;
        public WordContentField JobNumber;
        public WordContentField ShippingMethod;
        public WordContentField ShippingTerms;

        public WordTableField BOM;

        #endregion

        public OutputWordQuote(ConfiguratorProject parentConfigurator, string name)
            : base(parentConfigurator, name)
        {
            // Runs after the base constructor has finished, so this is already a fully built
            // output when it is passed as parent to each field.
            InitializePropertyFields();
        }
        private void InitializePropertyFields()
        {
            // Every field created here gets a resource string as its name and has UserDefined set
            // to false.
            YourContactName = new WordContentField(this, Engine.Properties.Resources.WordQuoteYourContactName);
            // Only this field and CustomerCompanyName receive a BindToField value, taken from the
            // author name and customer name resource entries; the other fields keep the field's
            // default binding.
            YourContactName.BindToField = Engine.Properties.Resources.ConfigurePropertiesAuthorName;
            YourContactName.UserDefined = false;
            YourCompanyName = new WordContentField(this, Engine.Properties.Resources.WordQuoteYourCompanyName);
            YourCompanyName.UserDefined = false;
            YourCompanySlogan = new WordContentField(this, Engine.Properties.Resources.WordQuoteYourCompanySlogan);
            YourCompanySlogan.UserDefined = false;
            YourAddress = new WordContentField(this, Engine.Properties.Resources.WordQuoteYourAddress);
            YourAddress.UserDefined = false;
            YourPhone = new WordContentField(this, Engine.Properties.Resources.WordQuoteYourPhone);
            YourPhone.UserDefined = false;
            YourEmail = new WordContentField(this, Engine.Properties.Resources.WordQuoteYourEmail);
            YourEmail.UserDefined = false;

            CustomerContactName = new WordContentField(this, Engine.Properties.Resources.WordQuoteCustomerContactName);
            CustomerContactName.UserDefined = false;
            CustomerCompanyName = new WordContentField(this, Engine.Properties.Resources.WordQuoteCustomerCompanyName);
            CustomerCompanyName.BindToField = Engine.Properties.Resources.ConfigurePropertiesCustomerName;
            CustomerCompanyName.UserDefined = false;
            CustomerAddress = new WordContentField(this, Engine.Properties.Resources.WordQuoteCustomerAddress);
            CustomerAddress.UserDefined = false;
            CustomerPhone = new WordContentField(this, Engine.Properties.Resources.WordQuoteCustomerPhone);
            CustomerPhone.UserDefined = false;
            CustomerEmail = new WordContentField(this, Engine.Properties.Resources.WordQuoteCustomerEmail);
            CustomerEmail.UserDefined = false;
            // Logo and ProductImage use WordContentImageField instead of WordContentField.
            Logo = new WordContentImageField(this, Engine.Properties.Resources.WordQuoteLogo);
            Logo.UserDefined = false;
            ProductImage = new WordContentImageField(this, Engine.Properties.Resources.WordQuoteProductImage);
            ProductImage.UserDefined = false;

            PaymentTerms = new WordContentField(this, Engine.Properties.Resources.WordQuotePaymentTerms);
            PaymentTerms.UserDefined = false;
            DeliveryDate = new WordContentField(this, Engine.Properties.Resources.WordQuoteDeliveryDate);
            DeliveryDate.UserDefined = false;
            DueDate = new WordContentField(this, Engine.Properties.Resources.WordQuoteDueDate);
            DueDate.UserDefined = false;
            ExpirationDate = new WordContentField(this, Engine.Properties.Resources.WordQuoteExpirationDate);
            ExpirationDate.UserDefined = false;
            JobNumber = new WordContentField(this, Engine.Properties.Resources.WordQuoteJobNumber);
            JobNumber.UserDefined = false;
            ShippingMethod = new WordContentField(this, Engine.Properties.Resources.WordQuoteShippingMethod);
            ShippingMethod.UserDefined = false;
            ShippingTerms = new WordContentField(this, Engine.Properties.Resources.WordQuoteShippingTerms);
            ShippingTerms.UserDefined = false;

            // BOM is a WordTableField, the same type the OutputWord table script functions create,
            // but here it has a resource name and is not user-defined.
            BOM = new WordTableField(this, Engine.Properties.Resources.WordQuoteBOM);
            BOM.UserDefined = false;
        }
    }



}
