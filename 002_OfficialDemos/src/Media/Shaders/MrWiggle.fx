// Sways each vertex sideways along a sine wave that runs up the model over time.
float Horizontal;
float TimeScale;
float Vertical;

float Time : TIME;
float4x4 matWorldViewProj : WORLDVIEWPROJECTION;
texture DiffuseTexture : TEXTURE0;

sampler DiffuseSampler = sampler_state
{
    Texture = <DiffuseTexture>;
};

struct VS_OUTPUT
{
    float4 Position : POSITION;
    float2 TexCoord : TEXCOORD0;
};

VS_OUTPUT VS(float4 position : POSITION, float2 texCoord : TEXCOORD0)
{
    VS_OUTPUT output;
    position.x += sin(position.y * Vertical + Time * TimeScale) * Horizontal;
    output.Position = mul(position, matWorldViewProj);
    output.TexCoord = texCoord;
    return output;
}

float4 PS(float2 texCoord : TEXCOORD0) : COLOR
{
    return tex2D(DiffuseSampler, texCoord);
}

technique Wiggle
{
    pass P0
    {
        VertexShader = compile vs_2_0 VS();
        PixelShader = compile ps_2_0 PS();
    }
}
