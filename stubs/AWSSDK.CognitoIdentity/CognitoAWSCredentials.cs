// Stand-in for AWSSDK.CognitoIdentity (CognitoAWSCredentials): the member 020 (AwsS3TransferManager) calls.
// Credentials of a Cognito identity pool come from the Cognito service, which is not reachable from here:
// asking for them fails with the client error the upload reports. Access keys (the other credential kinds
// AwsS3TransferManager supports) work against a local S3-compatible store.
using Amazon;
using Amazon.Runtime;

namespace Amazon.CognitoIdentity
{
    public class CognitoAWSCredentials : AWSCredentials
    {
        public CognitoAWSCredentials(string identityPoolId, RegionEndpoint region)
        {
            IdentityPoolId = identityPoolId;
            Region = region;
        }

        public string IdentityPoolId { get; }
        public RegionEndpoint Region { get; }

        public override ImmutableCredentials GetCredentials()
        {
            throw new AmazonClientException("Credentials of the Cognito identity pool " + IdentityPoolId + " cannot be obtained: the Cognito service is not reachable.");
        }
    }
}
