/*
 * Command codes for DoTransaction. Each value is one less than the hex digit after CMD, for
 * example CMD3 is 2 and CMDF is 14.
 */
namespace SMDP_SVRLib
{
	public enum SMDP_CMD
	{
		CMD1_reserved = 0,
		CMD2_reserved = 1,
		CMD3_read_prod_id_decimal_string = 2,
		CMD4_read_prod_app_version_string = 3,
		CMD5_reset_slave = 4,
		CMD6_ack_rspf_flag = 5,
		CMD7_read_prod_prot_vers_decimal_string = 6,
		/// <summary>
		/// Codes 7 through 14 are left to each product.
		/// </summary>
		CMD8_product_specific = 7,
		CMD9_product_specific = 8,
		CMDA_product_specific = 9,
		CMDB_product_specific = 10,
		CMDC_product_specific = 11,
		CMDD_product_specific = 12,
		CMDE_product_specific = 13,
		CMDF_product_specific = 14
	}
}
